<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExportation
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExportation))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ctrlFichier = New Valreren.Skin1.ctrlListe
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ctrlAnnuler = New Valreren.Skin1.ctrlBoutonEncadre
        Me.ctrlExporter = New Valreren.Skin1.ctrlBoutonEncadre
        Me.MyPanel4 = New Valreren.Skin1.myPanel
        Me.Label2 = New System.Windows.Forms.Label
        Me.ctrlSauvegarder = New Valreren.Skin1.ctrlBoutonEncadre
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MyPanel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'ctrlFichier
        '
        Me.ctrlFichier.agAvecLibelle = False
        Me.ctrlFichier.agLargeurSaisie = 290
        Me.ctrlFichier.agLibelle = ""
        Me.ctrlFichier.agMode = Valreren.Skin1.ctrlListe.eMode.FichiersImportExport
        Me.ctrlFichier.agObligatoire = False
        Me.ctrlFichier.agRepositionnementListe = True
        Me.ctrlFichier.agSelection = ""
        Me.ctrlFichier.agValue = ""
        Me.ctrlFichier.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.ctrlFichier, "Erreur")
        Me.ErrorProvider1.SetIconAlignment(Me.ctrlFichier, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.ctrlFichier, 5)
        Me.ctrlFichier.Location = New System.Drawing.Point(129, 202)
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
        'ctrlAnnuler
        '
        Me.ctrlAnnuler.agTextColor = System.Drawing.SystemColors.ControlText
        Me.ctrlAnnuler.agTexte = "&Annuler"
        Me.ctrlAnnuler.agTooltipText = "Annule le processus d'exportation et revient au menu principal"
        Me.ctrlAnnuler.Location = New System.Drawing.Point(402, 281)
        Me.ctrlAnnuler.Name = "ctrlAnnuler"
        Me.ctrlAnnuler.Size = New System.Drawing.Size(78, 45)
        Me.ctrlAnnuler.TabIndex = 3
        '
        'ctrlExporter
        '
        Me.ctrlExporter.agTextColor = System.Drawing.SystemColors.ControlText
        Me.ctrlExporter.agTexte = "&Exporter"
        Me.ctrlExporter.agTooltipText = "Lance l'exportation des données"
        Me.ctrlExporter.Location = New System.Drawing.Point(297, 281)
        Me.ctrlExporter.Name = "ctrlExporter"
        Me.ctrlExporter.Size = New System.Drawing.Size(99, 45)
        Me.ctrlExporter.TabIndex = 2
        '
        'MyPanel4
        '
        Me.MyPanel4.agBorderStyle3D = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.MyPanel4.agRoundCornerRadius = 0
        Me.MyPanel4.Controls.Add(Me.Label2)
        Me.MyPanel4.Location = New System.Drawing.Point(12, 38)
        Me.MyPanel4.Name = "MyPanel4"
        Me.MyPanel4.Size = New System.Drawing.Size(468, 133)
        Me.MyPanel4.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(15, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(439, 104)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = resources.GetString("Label2.Text")
        '
        'ctrlSauvegarder
        '
        Me.ctrlSauvegarder.agTextColor = System.Drawing.SystemColors.ControlText
        Me.ctrlSauvegarder.agTexte = "&Sauvegarder"
        Me.ctrlSauvegarder.agTooltipText = "Cliquez sur ce bouton pour sauvegarder vos données avant l'exportation"
        Me.ctrlSauvegarder.Location = New System.Drawing.Point(12, 281)
        Me.ctrlSauvegarder.Name = "ctrlSauvegarder"
        Me.ctrlSauvegarder.Size = New System.Drawing.Size(99, 45)
        Me.ctrlSauvegarder.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 204)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 13)
        Me.Label1.TabIndex = 1003
        Me.Label1.Text = "Fichier à exporter :"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(126, 235)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(328, 26)
        Me.Label3.TabIndex = 1005
        Me.Label3.Text = "Le nom du fichier à exporter doit figurer dans la table des ""Fichiers import/expo" & _
            "rt"" accessible à partir du menu ""Système""."
        '
        'frmExportation
        '
        Me.ClientSize = New System.Drawing.Size(492, 338)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ctrlFichier)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ctrlSauvegarder)
        Me.Controls.Add(Me.MyPanel4)
        Me.Controls.Add(Me.ctrlExporter)
        Me.Controls.Add(Me.ctrlAnnuler)
        Me.HelpProvider1.SetHelpKeyword(Me, "Exportation")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.KeyPreview = True
        Me.Name = "frmExportation"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Exportation des écritures"
        Me.Controls.SetChildIndex(Me.ctrlAnnuler, 0)
        Me.Controls.SetChildIndex(Me.ctrlExporter, 0)
        Me.Controls.SetChildIndex(Me.MyPanel4, 0)
        Me.Controls.SetChildIndex(Me.ctrlSauvegarder, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.ctrlFichier, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MyPanel4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents ctrlAnnuler As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents ctrlExporter As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents MyPanel4 As Valreren.Skin1.myPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ctrlSauvegarder As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ctrlFichier As Valreren.Skin1.ctrlListe
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
