<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportation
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ctrlFichier = New Valreren.Skin1.ctrlListe
        Me.ctrlImporter = New Valreren.Skin1.ctrlBoutonEncadre
        Me.ctrlAnnuler = New Valreren.Skin1.ctrlBoutonEncadre
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ctrlFichier
        '
        Me.ctrlFichier.agAvecLibelle = False
        Me.ctrlFichier.agLargeurSaisie = 290
        Me.ctrlFichier.agLibelle = ""
        Me.ctrlFichier.agMode = Valreren.Skin1.ctrlListe.eMode.FichiersImportExport
        Me.ctrlFichier.agObligatoire = True
        Me.ctrlFichier.agRepositionnementListe = True
        Me.ctrlFichier.agSelection = ""
        Me.ctrlFichier.agValue = ""
        Me.ctrlFichier.agXlibelle = 110
        Me.ErrorProvider1.SetIconAlignment(Me.ctrlFichier, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.ctrlFichier, 5)
        Me.ctrlFichier.Location = New System.Drawing.Point(129, 52)
        Me.ctrlFichier.Name = "ctrlFichier"
        Me.ctrlFichier.Size = New System.Drawing.Size(325, 21)
        Me.ctrlFichier.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.ctrlFichier, "Table des fichiers d'import / export : bouton droit de la souris, Ctrl-Entrée ou" & _
                " clic sur l'icône liste")
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'ctrlImporter
        '
        Me.ctrlImporter.agTextColor = System.Drawing.SystemColors.ControlText
        Me.ctrlImporter.agTexte = "&Importer"
        Me.ctrlImporter.agTooltipText = "Lit le fichier et affiche les écritures à importer"
        Me.ctrlImporter.Location = New System.Drawing.Point(297, 131)
        Me.ctrlImporter.Name = "ctrlImporter"
        Me.ctrlImporter.Size = New System.Drawing.Size(99, 45)
        Me.ctrlImporter.TabIndex = 1
        '
        'ctrlAnnuler
        '
        Me.ctrlAnnuler.agTextColor = System.Drawing.SystemColors.ControlText
        Me.ctrlAnnuler.agTexte = "&Annuler"
        Me.ctrlAnnuler.agTooltipText = "Annule l'importation et revient au menu principal"
        Me.ctrlAnnuler.Location = New System.Drawing.Point(402, 131)
        Me.ctrlAnnuler.Name = "ctrlAnnuler"
        Me.ctrlAnnuler.Size = New System.Drawing.Size(78, 45)
        Me.ctrlAnnuler.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 13)
        Me.Label1.TabIndex = 1003
        Me.Label1.Text = "Fichier à importer :"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(126, 85)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(328, 26)
        Me.Label3.TabIndex = 1005
        Me.Label3.Text = "Le nom du fichier à importer doit figurer dans la table des ""Fichiers import/expo" & _
            "rt"" accessible à partir du menu ""Système""."
        '
        'frmImportation
        '
        Me.ClientSize = New System.Drawing.Size(492, 188)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ctrlFichier)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ctrlImporter)
        Me.Controls.Add(Me.ctrlAnnuler)
        Me.HelpProvider1.SetHelpKeyword(Me, "Importation")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.KeyPreview = True
        Me.Name = "frmImportation"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Importation des écritures"
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents ctrlFichier As Valreren.Skin1.ctrlListe
    Friend WithEvents ctrlImporter As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents ctrlAnnuler As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
