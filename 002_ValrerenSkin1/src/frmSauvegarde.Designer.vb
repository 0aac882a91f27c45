<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSauvegarde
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSauvegarde))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.rbNoComp = New Valreren.Skin1.myRadioButton()
        Me.rbComp = New Valreren.Skin1.myRadioButton()
        Me.btnCible = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.MyPanel1 = New Valreren.Skin1.myPanel()
        Me.lblTitre = New System.Windows.Forms.Label()
        Me.MyPanel2 = New Valreren.Skin1.myPanel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ctrlAnnuler = New Valreren.Skin1.ctrlBoutonEncadre()
        Me.MyPanel3 = New Valreren.Skin1.myPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ctrlSauvegarder = New Valreren.Skin1.ctrlBoutonEncadre()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.MyPanel4 = New Valreren.Skin1.myPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.MyPanel1.SuspendLayout()
        Me.MyPanel2.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MyPanel3.SuspendLayout()
        Me.MyPanel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'rbNoComp
        '
        Me.rbNoComp.AutoSize = True
        Me.rbNoComp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNoComp.Location = New System.Drawing.Point(15, 13)
        Me.rbNoComp.Name = "rbNoComp"
        Me.rbNoComp.Size = New System.Drawing.Size(210, 17)
        Me.rbNoComp.TabIndex = 1
        Me.rbNoComp.TabStop = True
        Me.rbNoComp.Text = "2. Sauvegarde NON compressée"
        Me.ToolTip1.SetToolTip(Me.rbNoComp, "Cliquez ici pour définir l'emplacement de destination de la sauvegarde non compre" &
        "ssée")
        Me.rbNoComp.UseVisualStyleBackColor = True
        '
        'rbComp
        '
        Me.rbComp.AutoSize = True
        Me.rbComp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbComp.Location = New System.Drawing.Point(16, 13)
        Me.rbComp.Name = "rbComp"
        Me.rbComp.Size = New System.Drawing.Size(179, 17)
        Me.rbComp.TabIndex = 0
        Me.rbComp.TabStop = True
        Me.rbComp.Text = "1. Sauvegarde compressée"
        Me.ToolTip1.SetToolTip(Me.rbComp, "Cliquez ici pour définir l'emplacement de destination de la sauvegarde compressée" &
        "")
        Me.rbComp.UseVisualStyleBackColor = True
        '
        'btnCible
        '
        Me.btnCible.AutoSize = True
        Me.btnCible.Location = New System.Drawing.Point(12, 400)
        Me.btnCible.Name = "btnCible"
        Me.btnCible.Size = New System.Drawing.Size(90, 23)
        Me.btnCible.TabIndex = 1005
        Me.btnCible.Text = "&Emplacement : "
        Me.ToolTip1.SetToolTip(Me.btnCible, "Cliquez ici pour définir l'emplacement de destination de la sauvegarde")
        Me.btnCible.UseVisualStyleBackColor = True
        '
        'MyPanel1
        '
        Me.MyPanel1.agBorderStyle3D = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.MyPanel1.agRoundCornerRadius = 0
        Me.MyPanel1.Controls.Add(Me.lblTitre)
        Me.MyPanel1.Location = New System.Drawing.Point(12, 38)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.Size = New System.Drawing.Size(609, 49)
        Me.MyPanel1.TabIndex = 1003
        '
        'lblTitre
        '
        Me.lblTitre.Location = New System.Drawing.Point(13, 11)
        Me.lblTitre.Name = "lblTitre"
        Me.lblTitre.Size = New System.Drawing.Size(583, 30)
        Me.lblTitre.TabIndex = 0
        Me.lblTitre.Text = "Label1"
        '
        'MyPanel2
        '
        Me.MyPanel2.agBorderStyle3D = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.MyPanel2.agRoundCornerRadius = 0
        Me.MyPanel2.Controls.Add(Me.Label3)
        Me.MyPanel2.Controls.Add(Me.rbComp)
        Me.MyPanel2.Location = New System.Drawing.Point(12, 93)
        Me.MyPanel2.Name = "MyPanel2"
        Me.MyPanel2.Size = New System.Drawing.Size(299, 221)
        Me.MyPanel2.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(13, 37)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(266, 171)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "En cliquant sur le bouton 1, vous pouvez sélectionner le dossier devant recevoir u" &
    "n fichier archive compressé (Valreren.zip) contenant les données comptables."
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'ctrlAnnuler
        '
        Me.ctrlAnnuler.agTextColor = System.Drawing.SystemColors.ControlText
        Me.ctrlAnnuler.agTexte = "&Annuler"
        Me.ctrlAnnuler.agTooltipText = "Annule le processus de sauvegarde et revient au menu principal"
        Me.ctrlAnnuler.Location = New System.Drawing.Point(543, 387)
        Me.ctrlAnnuler.Name = "ctrlAnnuler"
        Me.ctrlAnnuler.Size = New System.Drawing.Size(78, 45)
        Me.ctrlAnnuler.TabIndex = 0
        '
        'MyPanel3
        '
        Me.MyPanel3.agBorderStyle3D = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.MyPanel3.agRoundCornerRadius = 0
        Me.MyPanel3.Controls.Add(Me.Label1)
        Me.MyPanel3.Location = New System.Drawing.Point(12, 320)
        Me.MyPanel3.Name = "MyPanel3"
        Me.MyPanel3.Size = New System.Drawing.Size(609, 61)
        Me.MyPanel3.TabIndex = 1004
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(13, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(583, 42)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'ctrlSauvegarder
        '
        Me.ctrlSauvegarder.agTextColor = System.Drawing.SystemColors.ControlText
        Me.ctrlSauvegarder.agTexte = "&Sauvegarder"
        Me.ctrlSauvegarder.agTooltipText = "Lance la sauvegarde des données"
        Me.ctrlSauvegarder.Location = New System.Drawing.Point(438, 387)
        Me.ctrlSauvegarder.Name = "ctrlSauvegarder"
        Me.ctrlSauvegarder.Size = New System.Drawing.Size(99, 45)
        Me.ctrlSauvegarder.TabIndex = 3
        '
        'MyPanel4
        '
        Me.MyPanel4.agBorderStyle3D = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.MyPanel4.agRoundCornerRadius = 0
        Me.MyPanel4.Controls.Add(Me.Label2)
        Me.MyPanel4.Controls.Add(Me.rbNoComp)
        Me.MyPanel4.Location = New System.Drawing.Point(322, 93)
        Me.MyPanel4.Name = "MyPanel4"
        Me.MyPanel4.Size = New System.Drawing.Size(299, 221)
        Me.MyPanel4.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(15, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(266, 171)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = resources.GetString("Label2.Text")
        '
        'frmSauvegarde
        '
        Me.ClientSize = New System.Drawing.Size(630, 437)
        Me.Controls.Add(Me.MyPanel4)
        Me.Controls.Add(Me.btnCible)
        Me.Controls.Add(Me.ctrlSauvegarder)
        Me.Controls.Add(Me.MyPanel3)
        Me.Controls.Add(Me.ctrlAnnuler)
        Me.Controls.Add(Me.MyPanel2)
        Me.Controls.Add(Me.MyPanel1)
        Me.HelpProvider1.SetHelpKeyword(Me, "Sauvegarde des données")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.KeyPreview = True
        Me.Name = "frmSauvegarde"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sauvegarde des données comptables"
        Me.Controls.SetChildIndex(Me.MyPanel1, 0)
        Me.Controls.SetChildIndex(Me.MyPanel2, 0)
        Me.Controls.SetChildIndex(Me.ctrlAnnuler, 0)
        Me.Controls.SetChildIndex(Me.MyPanel3, 0)
        Me.Controls.SetChildIndex(Me.ctrlSauvegarder, 0)
        Me.Controls.SetChildIndex(Me.btnCible, 0)
        Me.Controls.SetChildIndex(Me.MyPanel4, 0)
        Me.MyPanel1.ResumeLayout(False)
        Me.MyPanel2.ResumeLayout(False)
        Me.MyPanel2.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MyPanel3.ResumeLayout(False)
        Me.MyPanel4.ResumeLayout(False)
        Me.MyPanel4.PerformLayout()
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
    Friend WithEvents MyPanel3 As myPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ctrlSauvegarder As ctrlBoutonEncadre
    Friend WithEvents rbNoComp As myRadioButton
    Friend WithEvents rbComp As myRadioButton
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnCible As System.Windows.Forms.Button
    Friend WithEvents MyPanel4 As myPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label

End Class
