<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLexique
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
        Me.liste = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.ButtonSupprimer = New Valreren.Skin1.myButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ButtonNouveau = New Valreren.Skin1.myButton
        Me.CtrlExit1 = New Valreren.Skin1.ctrlExit
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.ButtonAnnuler = New Valreren.Skin1.myButton
        Me.ButtonOK = New Valreren.Skin1.myButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.liste, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'liste
        '
        Me.liste.AllowUserToAddRows = False
        Me.liste.AllowUserToDeleteRows = False
        Me.liste.AllowUserToResizeColumns = False
        Me.liste.AllowUserToResizeRows = False
        Me.liste.BackgroundColor = System.Drawing.SystemColors.Window
        Me.liste.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.liste.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column3, Me.Column2})
        Me.liste.Location = New System.Drawing.Point(9, 274)
        Me.liste.MultiSelect = False
        Me.liste.Name = "liste"
        Me.liste.RowHeadersVisible = False
        Me.liste.RowHeadersWidth = 25
        Me.liste.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.liste.RowTemplate.Height = 18
        Me.liste.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.liste.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.liste.ShowCellToolTips = False
        Me.liste.Size = New System.Drawing.Size(426, 48)
        Me.liste.StandardTab = True
        Me.liste.TabIndex = 1007
        Me.ToolTip1.SetToolTip(Me.liste, "Cliquez sur la case de gauche pour supprimer un mot-clé")
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "id"
        Me.Column1.HeaderText = ""
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Visible = False
        '
        'Column3
        '
        Me.Column3.DataPropertyName = "SUPPRIME"
        Me.Column3.HeaderText = ""
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column3.Width = 10
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "mot"
        Me.Column2.HeaderText = "Nom"
        Me.Column2.MaxInputLength = 100
        Me.Column2.Name = "Column2"
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ButtonSupprimer)
        Me.GroupBox2.Location = New System.Drawing.Point(210, 215)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(81, 44)
        Me.GroupBox2.TabIndex = 1009
        Me.GroupBox2.TabStop = False
        '
        'ButtonSupprimer
        '
        Me.ButtonSupprimer.Location = New System.Drawing.Point(7, 13)
        Me.ButtonSupprimer.Name = "ButtonSupprimer"
        Me.ButtonSupprimer.Size = New System.Drawing.Size(68, 24)
        Me.ButtonSupprimer.TabIndex = 0
        Me.ButtonSupprimer.Text = "&Supprimer"
        Me.ToolTip1.SetToolTip(Me.ButtonSupprimer, "Supprime le mot-clé")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ButtonNouveau)
        Me.GroupBox1.Location = New System.Drawing.Point(117, 215)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(87, 44)
        Me.GroupBox1.TabIndex = 1008
        Me.GroupBox1.TabStop = False
        '
        'ButtonNouveau
        '
        Me.ButtonNouveau.Location = New System.Drawing.Point(7, 13)
        Me.ButtonNouveau.Name = "ButtonNouveau"
        Me.ButtonNouveau.Size = New System.Drawing.Size(73, 24)
        Me.ButtonNouveau.TabIndex = 0
        Me.ButtonNouveau.Text = "&Nouveau"
        Me.ToolTip1.SetToolTip(Me.ButtonNouveau, "Ajoute un nouveau mot-clé dans le fichier")
        '
        'CtrlExit1
        '
        Me.CtrlExit1.Location = New System.Drawing.Point(373, 215)
        Me.CtrlExit1.Name = "CtrlExit1"
        Me.CtrlExit1.Size = New System.Drawing.Size(56, 44)
        Me.CtrlExit1.TabIndex = 1011
        Me.ToolTip1.SetToolTip(Me.CtrlExit1, "Ferme la fenêtre")
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(222, 9)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(82, 20)
        Me.TextBox1.TabIndex = 1005
        Me.ToolTip1.SetToolTip(Me.TextBox1, "Tapez ici les premières lettres du mot-clé (en majuscules ou en minucules indiffé" & _
                "remment)")
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ButtonAnnuler)
        Me.GroupBox3.Controls.Add(Me.ButtonOK)
        Me.GroupBox3.Location = New System.Drawing.Point(266, 156)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(164, 44)
        Me.GroupBox3.TabIndex = 1010
        Me.GroupBox3.TabStop = False
        '
        'ButtonAnnuler
        '
        Me.ButtonAnnuler.Location = New System.Drawing.Point(78, 13)
        Me.ButtonAnnuler.Name = "ButtonAnnuler"
        Me.ButtonAnnuler.Size = New System.Drawing.Size(80, 24)
        Me.ButtonAnnuler.TabIndex = 1
        Me.ButtonAnnuler.Text = "&Annuler"
        Me.ToolTip1.SetToolTip(Me.ButtonAnnuler, "Quitte le programme sans accepter le mot-clé")
        '
        'ButtonOK
        '
        Me.ButtonOK.Location = New System.Drawing.Point(7, 13)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(65, 24)
        Me.ButtonOK.TabIndex = 0
        Me.ButtonOK.Text = "&OK"
        Me.ToolTip1.SetToolTip(Me.ButtonOK, "Accepte le mot-clé sélectionné dans la liste")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(2, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(208, 13)
        Me.Label1.TabIndex = 1012
        Me.Label1.Text = "Recherche d'un mot-clé commençant par :"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.ItemSize = New System.Drawing.Size(15, 15)
        Me.TabControl1.Location = New System.Drawing.Point(5, 38)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(430, 117)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 1006
        '
        'TabPage1
        '
        Me.TabPage1.Location = New System.Drawing.Point(4, 19)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(422, 94)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "A"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 19)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(422, 94)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Z"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ShowAlways = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'frmLexique
        '
        Me.ClientSize = New System.Drawing.Size(457, 337)
        Me.Controls.Add(Me.liste)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CtrlExit1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TabControl1)
        Me.HelpProvider1.SetHelpKeyword(Me, "Noms des patients")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.KeyPreview = True
        Me.Name = "frmLexique"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lexique des mots-clés"
        Me.Controls.SetChildIndex(Me.TabControl1, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.GroupBox3, 0)
        Me.Controls.SetChildIndex(Me.TextBox1, 0)
        Me.Controls.SetChildIndex(Me.CtrlExit1, 0)
        Me.Controls.SetChildIndex(Me.GroupBox1, 0)
        Me.Controls.SetChildIndex(Me.GroupBox2, 0)
        Me.Controls.SetChildIndex(Me.liste, 0)
        CType(Me.liste, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents liste As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonSupprimer As Valreren.Skin1.myButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonNouveau As Valreren.Skin1.myButton
    Friend WithEvents CtrlExit1 As Valreren.Skin1.ctrlExit
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonAnnuler As Valreren.Skin1.myButton
    Friend WithEvents ButtonOK As Valreren.Skin1.myButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
