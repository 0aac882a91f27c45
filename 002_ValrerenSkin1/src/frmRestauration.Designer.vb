<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRestauration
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
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.rbNoComp = New Valreren.Skin1.myRadioButton()
        Me.rbComp = New Valreren.Skin1.myRadioButton()
        Me.btnSource = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.MyPanel1 = New Valreren.Skin1.myPanel()
        Me.lblTitre = New System.Windows.Forms.Label()
        Me.MyPanel2 = New Valreren.Skin1.myPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ctrlAnnuler = New Valreren.Skin1.ctrlBoutonEncadre()
        Me.ctrlRestaurer = New Valreren.Skin1.ctrlBoutonEncadre()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.MyPanel1.SuspendLayout()
        Me.MyPanel2.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rbNoComp
        '
        Me.rbNoComp.AutoSize = True
        Me.rbNoComp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNoComp.Location = New System.Drawing.Point(72, 81)
        Me.rbNoComp.Name = "rbNoComp"
        Me.rbNoComp.Size = New System.Drawing.Size(210, 17)
        Me.rbNoComp.TabIndex = 1
        Me.rbNoComp.TabStop = True
        Me.rbNoComp.Text = "2. Sauvegarde NON compressée"
        Me.ToolTip1.SetToolTip(Me.rbNoComp, "Cliquez ici pour définir l'emplacement de la sauvegarde non compressée")
        Me.rbNoComp.UseVisualStyleBackColor = True
        '
        'rbComp
        '
        Me.rbComp.AutoSize = True
        Me.rbComp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbComp.Location = New System.Drawing.Point(72, 48)
        Me.rbComp.Name = "rbComp"
        Me.rbComp.Size = New System.Drawing.Size(179, 17)
        Me.rbComp.TabIndex = 0
        Me.rbComp.TabStop = True
        Me.rbComp.Text = "1. Sauvegarde compressée"
        Me.ToolTip1.SetToolTip(Me.rbComp, "Cliquez ici pour définir l'emplacement de la sauvegarde compressée")
        Me.rbComp.UseVisualStyleBackColor = True
        '
        'btnSource
        '
        Me.btnSource.AutoSize = True
        Me.btnSource.Location = New System.Drawing.Point(11, 188)
        Me.btnSource.Name = "btnSource"
        Me.btnSource.Size = New System.Drawing.Size(90, 23)
        Me.btnSource.TabIndex = 2
        Me.btnSource.Text = "&Origine : "
        Me.ToolTip1.SetToolTip(Me.btnSource, "Cliquez ici pour définir l'emplacement d'origine de la sauvegarde à restaurer")
        Me.btnSource.UseVisualStyleBackColor = True
        '
        'MyPanel1
        '
        Me.MyPanel1.agBorderStyle3D = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.MyPanel1.agRoundCornerRadius = 0
        Me.MyPanel1.Controls.Add(Me.lblTitre)
        Me.MyPanel1.Location = New System.Drawing.Point(12, 38)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.Size = New System.Drawing.Size(242, 132)
        Me.MyPanel1.TabIndex = 1003
        '
        'lblTitre
        '
        Me.lblTitre.Location = New System.Drawing.Point(12, 21)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(223, 89)
        Me.lblTitre.TabIndex = 0
        Me.lblTitre.Text = "La restauration remplace les DONNÉES COMPTABLES de l'exercice en cours ainsi que " &
    " les exercices achivés par des données qui ont été sauvegardées au préalable."
        '
        'MyPanel2
        '
        Me.MyPanel2.agBorderStyle3D = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.MyPanel2.agRoundCornerRadius = 0
        Me.MyPanel2.Controls.Add(Me.Label1)
        Me.MyPanel2.Controls.Add(Me.rbNoComp)
        Me.MyPanel2.Controls.Add(Me.rbComp)
        Me.MyPanel2.Location = New System.Drawing.Point(271, 38)
        Me.MyPanel2.Name = "MyPanel2"
        Me.MyPanel2.Size = New System.Drawing.Size(349, 132)
        Me.MyPanel2.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(22, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(164, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Type de sauvegarde à restaurer :"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'ctrlAnnuler
        '
        Me.ctrlAnnuler.agTextColor = System.Drawing.SystemColors.ControlText
        Me.ctrlAnnuler.agTexte = "&Annuler"
        Me.ctrlAnnuler.agTooltipText = "Annule le processus de restauration et revient au menu principal"
        Me.ctrlAnnuler.Location = New System.Drawing.Point(542, 176)
        Me.ctrlAnnuler.Name = "ctrlAnnuler"
        Me.ctrlAnnuler.Size = New System.Drawing.Size(78, 45)
        Me.ctrlAnnuler.TabIndex = 0
        '
        'ctrlRestaurer
        '
        Me.ctrlRestaurer.agTextColor = System.Drawing.SystemColors.ControlText
        Me.ctrlRestaurer.agTexte = "&Restaurer"
        Me.ctrlRestaurer.agTooltipText = "Détruit les données comptables actuelles et les remplace par les données de la sa" &
    "uvegarde"
        Me.ctrlRestaurer.Location = New System.Drawing.Point(437, 176)
        Me.ctrlRestaurer.Name = "ctrlRestaurer"
        Me.ctrlRestaurer.Size = New System.Drawing.Size(99, 45)
        Me.ctrlRestaurer.TabIndex = 3
        '
        'frmRestauration
        '
        Me.ClientSize = New System.Drawing.Size(630, 232)
        Me.Controls.Add(Me.btnSource)
        Me.Controls.Add(Me.ctrlRestaurer)
        Me.Controls.Add(Me.ctrlAnnuler)
        Me.Controls.Add(Me.MyPanel2)
        Me.Controls.Add(Me.MyPanel1)
        Me.HelpProvider1.SetHelpKeyword(Me, "Restitution des données sauvegardées")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.KeyPreview = True
        Me.Name = "frmRestauration"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Restauration des données comptables"
        Me.Controls.SetChildIndex(Me.MyPanel1, 0)
        Me.Controls.SetChildIndex(Me.MyPanel2, 0)
        Me.Controls.SetChildIndex(Me.ctrlAnnuler, 0)
        Me.Controls.SetChildIndex(Me.ctrlRestaurer, 0)
        Me.Controls.SetChildIndex(Me.btnSource, 0)
        Me.MyPanel1.ResumeLayout(False)
        Me.MyPanel2.ResumeLayout(False)
        Me.MyPanel2.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents MyPanel1 As myPanel
    Friend WithEvents MyPanel2 As myPanel
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents ctrlAnnuler As ctrlBoutonEncadre
    Friend WithEvents lblTitre As System.Windows.Forms.Label
    Friend WithEvents ctrlRestaurer As ctrlBoutonEncadre
    Friend WithEvents rbNoComp As myRadioButton
    Friend WithEvents rbComp As myRadioButton
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnSource As Button
    Friend WithEvents Label1 As Label
End Class
