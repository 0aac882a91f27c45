<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreationUtilisateurFin
    Inherits Valreren.Skin1.modVide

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCreationUtilisateurFin))
        Me.ctrlQuitter = New Valreren.Skin1.ctrlBoutonEncadre()
        Me.MyPanel1 = New Valreren.Skin1.myPanel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ctrlTerminer = New Valreren.Skin1.ctrlBoutonEncadre()
        Me.ctrlPrecedent = New Valreren.Skin1.ctrlBoutonEncadre()
        Me.lblAction = New System.Windows.Forms.Label()
        Me.lblNom = New System.Windows.Forms.Label()
        Me.MyPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ctrlQuitter
        '
        Me.ctrlQuitter.agTextColor = System.Drawing.SystemColors.ControlText
        Me.ctrlQuitter.agTexte = "&Quitter"
        Me.ctrlQuitter.agTooltipText = ""
        Me.ctrlQuitter.Location = New System.Drawing.Point(338, 282)
        Me.ctrlQuitter.Name = "ctrlQuitter"
        Me.ctrlQuitter.Size = New System.Drawing.Size(114, 45)
        Me.ctrlQuitter.TabIndex = 1
        '
        'MyPanel1
        '
        Me.MyPanel1.agBorderStyle3D = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.MyPanel1.agRoundCornerRadius = 0
        Me.MyPanel1.Controls.Add(Me.Label4)
        Me.MyPanel1.Controls.Add(Me.Label5)
        Me.MyPanel1.Controls.Add(Me.Label3)
        Me.MyPanel1.Controls.Add(Me.Label2)
        Me.MyPanel1.Controls.Add(Me.Label1)
        Me.MyPanel1.Location = New System.Drawing.Point(13, 13)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.Size = New System.Drawing.Size(439, 198)
        Me.MyPanel1.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(33, 125)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(392, 64)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = resources.GetString("Label4.Text")
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(10, 117)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(16, 25)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "•"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(33, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(392, 44)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "LES MOTS DE PASSE : lors de l'installation du logiciel, le mot de passe général e" & _
    "t le mot de passe personnel sont à blanc. Vous pouvez les saisir dans la page 2 " & _
    "de l'écran 'Préférences'."
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(412, 44)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Une fois l'installation terminée, il est vivement recommandé de lancer l'option '" & _
    "Préférences' du menu 'Système' afin de personnaliser les paramètres du logiciel," & _
    " notamment :"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 61)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(16, 25)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "•"
        '
        'ctrlTerminer
        '
        Me.ctrlTerminer.agTextColor = System.Drawing.SystemColors.ControlText
        Me.ctrlTerminer.agTexte = "&Terminer l'installation"
        Me.ctrlTerminer.agTooltipText = ""
        Me.ctrlTerminer.Location = New System.Drawing.Point(193, 282)
        Me.ctrlTerminer.Name = "ctrlTerminer"
        Me.ctrlTerminer.Size = New System.Drawing.Size(139, 45)
        Me.ctrlTerminer.TabIndex = 0
        '
        'ctrlPrecedent
        '
        Me.ctrlPrecedent.agTextColor = System.Drawing.SystemColors.ControlText
        Me.ctrlPrecedent.agTexte = "<< &Précédent"
        Me.ctrlPrecedent.agTooltipText = ""
        Me.ctrlPrecedent.Location = New System.Drawing.Point(13, 282)
        Me.ctrlPrecedent.Name = "ctrlPrecedent"
        Me.ctrlPrecedent.Size = New System.Drawing.Size(112, 45)
        Me.ctrlPrecedent.TabIndex = 2
        '
        'lblAction
        '
        Me.lblAction.ForeColor = System.Drawing.Color.Red
        Me.lblAction.Location = New System.Drawing.Point(13, 228)
        Me.lblAction.Name = "lblAction"
        Me.lblAction.Size = New System.Drawing.Size(439, 23)
        Me.lblAction.TabIndex = 3
        Me.lblAction.Text = "Installation d'Valreren pour :"
        Me.lblAction.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblNom
        '
        Me.lblNom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNom.ForeColor = System.Drawing.Color.Red
        Me.lblNom.Location = New System.Drawing.Point(13, 251)
        Me.lblNom.Name = "lblNom"
        Me.lblNom.Size = New System.Drawing.Size(439, 18)
        Me.lblNom.TabIndex = 4
        Me.lblNom.Text = "Docteur xxx"
        Me.lblNom.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmCreationUtilisateurFin
        '
        Me.ClientSize = New System.Drawing.Size(464, 339)
        Me.Controls.Add(Me.lblNom)
        Me.Controls.Add(Me.lblAction)
        Me.Controls.Add(Me.ctrlPrecedent)
        Me.Controls.Add(Me.ctrlTerminer)
        Me.Controls.Add(Me.MyPanel1)
        Me.Controls.Add(Me.ctrlQuitter)
        Me.KeyPreview = True
        Me.Name = "frmCreationUtilisateurFin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Valreren - Mise à jour utilisateur %1 - Nom et code"
        Me.MyPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ctrlQuitter As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents MyPanel1 As Valreren.Skin1.myPanel
    Friend WithEvents ctrlTerminer As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents ctrlPrecedent As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents lblAction As Label
    Friend WithEvents lblNom As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label3 As Label
End Class
