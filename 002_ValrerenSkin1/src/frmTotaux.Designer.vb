<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTotaux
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
        Me.lblInfos = New System.Windows.Forms.Label()
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.colLIBELLE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMT1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMT2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMT3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CtrlPreviewPrint1 = New Valreren.Skin1.ctrlPreviewPrint()
        Me.CtrlExit1 = New Valreren.Skin1.ctrlExit()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblInfos
        '
        Me.lblInfos.Location = New System.Drawing.Point(12, 12)
        Me.lblInfos.Name = "lblInfos"
        Me.lblInfos.Size = New System.Drawing.Size(440, 20)
        Me.lblInfos.TabIndex = 2
        '
        'dg
        '
        Me.dg.AllowUserToAddRows = False
        Me.dg.AllowUserToDeleteRows = False
        Me.dg.AllowUserToResizeRows = False
        Me.dg.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colLIBELLE, Me.colMT1, Me.colMT2, Me.colMT3})
        Me.dg.Location = New System.Drawing.Point(12, 38)
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        Me.dg.RowHeadersVisible = False
        Me.dg.RowTemplate.Height = 18
        Me.dg.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dg.Size = New System.Drawing.Size(500, 250)
        Me.dg.TabIndex = 0
        '
        'colLIBELLE
        '
        Me.colLIBELLE.DataPropertyName = "LIBELLE"
        Me.colLIBELLE.HeaderText = ""
        Me.colLIBELLE.Name = "colLIBELLE"
        Me.colLIBELLE.ReadOnly = True
        Me.colLIBELLE.Width = 200
        '
        'colMT1
        '
        Me.colMT1.DataPropertyName = "MT1"
        Me.colMT1.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colMT1.DefaultCellStyle.Format = "N2"
        Me.colMT1.Name = "colMT1"
        Me.colMT1.ReadOnly = True
        Me.colMT1.Width = 95
        '
        'colMT2
        '
        Me.colMT2.DataPropertyName = "MT2"
        Me.colMT2.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colMT2.DefaultCellStyle.Format = "N2"
        Me.colMT2.Name = "colMT2"
        Me.colMT2.ReadOnly = True
        Me.colMT2.Width = 95
        '
        'colMT3
        '
        Me.colMT3.DataPropertyName = "MT3"
        Me.colMT3.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colMT3.DefaultCellStyle.Format = "N2"
        Me.colMT3.Name = "colMT3"
        Me.colMT3.ReadOnly = True
        Me.colMT3.Width = 95
        '
        'CtrlPreviewPrint1
        '
        Me.CtrlPreviewPrint1.agPreviewActif = True
        Me.CtrlPreviewPrint1.agPrintActif = True
        Me.CtrlPreviewPrint1.Location = New System.Drawing.Point(12, 294)
        Me.CtrlPreviewPrint1.Name = "CtrlPreviewPrint1"
        Me.CtrlPreviewPrint1.Size = New System.Drawing.Size(105, 46)
        Me.CtrlPreviewPrint1.TabIndex = 1
        '
        'CtrlExit1
        '
        Me.CtrlExit1.Location = New System.Drawing.Point(456, 294)
        Me.CtrlExit1.Name = "CtrlExit1"
        Me.CtrlExit1.Size = New System.Drawing.Size(56, 44)
        Me.CtrlExit1.TabIndex = 3
        '
        'frmTotaux
        '
        Me.ClientSize = New System.Drawing.Size(524, 348)
        Me.Controls.Add(Me.CtrlExit1)
        Me.Controls.Add(Me.CtrlPreviewPrint1)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.lblInfos)
        Me.HelpProvider1.SetHelpKeyword(Me, "Totaux")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.KeyPreview = True
        Me.Name = "frmTotaux"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Totaux"
        Me.Controls.SetChildIndex(Me.lblInfos, 0)
        Me.Controls.SetChildIndex(Me.dg, 0)
        Me.Controls.SetChildIndex(Me.CtrlPreviewPrint1, 0)
        Me.Controls.SetChildIndex(Me.CtrlExit1, 0)
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents lblInfos As System.Windows.Forms.Label
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents colLIBELLE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMT1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMT2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMT3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CtrlPreviewPrint1 As Valreren.Skin1.ctrlPreviewPrint
    Friend WithEvents CtrlExit1 As Valreren.Skin1.ctrlExit
End Class
