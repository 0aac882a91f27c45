<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGenerationEcrituresAmortissement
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGenerationEcrituresAmortissement))
        Me.CtrlExit1 = New ctrlExit
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.cGenerer = New ctrlBoutonEncadre
        Me.MyPanel1 = New myPanel
        Me.lbl3 = New System.Windows.Forms.Label
        Me.lbl2 = New System.Windows.Forms.Label
        Me.lbl1 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.MyPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CtrlExit1
        '
        Me.CtrlExit1.Location = New System.Drawing.Point(398, 288)
        Me.CtrlExit1.Name = "CtrlExit1"
        Me.CtrlExit1.Size = New System.Drawing.Size(56, 44)
        Me.CtrlExit1.TabIndex = 1
        '
        'cGenerer
        '
        Me.cGenerer.agTextColor = System.Drawing.SystemColors.ControlText
        Me.cGenerer.agTexte = "&Générer"
        Me.cGenerer.agTooltipText = "Génération des écritures d'amortissement"
        Me.cGenerer.Location = New System.Drawing.Point(12, 287)
        Me.cGenerer.Name = "cGenerer"
        Me.cGenerer.Size = New System.Drawing.Size(114, 45)
        Me.cGenerer.TabIndex = 0
        '
        'MyPanel1
        '
        Me.MyPanel1.agBorderStyle3D = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.MyPanel1.agRoundCornerRadius = 0
        Me.MyPanel1.Controls.Add(Me.lbl3)
        Me.MyPanel1.Controls.Add(Me.lbl2)
        Me.MyPanel1.Controls.Add(Me.lbl1)
        Me.MyPanel1.Location = New System.Drawing.Point(12, 38)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.Size = New System.Drawing.Size(442, 169)
        Me.MyPanel1.TabIndex = 1002
        '
        'lbl3
        '
        Me.lbl3.Location = New System.Drawing.Point(31, 111)
        Me.lbl3.Name = "lbl3"
        Me.lbl3.Size = New System.Drawing.Size(408, 31)
        Me.lbl3.TabIndex = 2
        Me.lbl3.Text = "- sur le compte %REINT : une recette de %MTREINT %MONNAIE " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  dite ""réintégration sur " & _
            "amortissements"""
        '
        'lbl2
        '
        Me.lbl2.Location = New System.Drawing.Point(32, 78)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(408, 33)
        Me.lbl2.TabIndex = 1
        Me.lbl2.Text = "- sur le compte %DOT : une dépense de %MTDOT %MONNAIE " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  dite ""dotation aux amortisseme" & _
            "nts"""
        '
        'lbl1
        '
        Me.lbl1.Location = New System.Drawing.Point(32, 13)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(378, 55)
        Me.lbl1.TabIndex = 0
        Me.lbl1.Text = "La génération automatique des écritures d'amortissement créera dans le brouillard," & _
            " avec  le mode de règlement 9 (pas de règlement effectif), au 31 décembre %ANNEE"
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(58, 225)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(350, 59)
        Me.Label1.TabIndex = 1003
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'frmGenerationEcrituresAmortissement
        '
        Me.ClientSize = New System.Drawing.Size(466, 341)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MyPanel1)
        Me.Controls.Add(Me.cGenerer)
        Me.Controls.Add(Me.CtrlExit1)
        Me.HelpProvider1.SetHelpKeyword(Me, "Tableau annuel des amortissements")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.KeyPreview = True
        Me.Name = "frmGenerationEcrituresAmortissement"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Génération des écritures d'amortissement"
        Me.Controls.SetChildIndex(Me.CtrlExit1, 0)
        Me.Controls.SetChildIndex(Me.cGenerer, 0)
        Me.Controls.SetChildIndex(Me.MyPanel1, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.MyPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CtrlExit1 As ctrlExit
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents cGenerer As ctrlBoutonEncadre
    Friend WithEvents MyPanel1 As myPanel
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents lbl2 As System.Windows.Forms.Label
    Friend WithEvents lbl3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
