<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreationUtilisateurSuite
    Inherits modVide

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
        Me.ctrlQuitter = New Valreren.Skin1.ctrlBoutonEncadre
        Me.MyPanel1 = New Valreren.Skin1.myPanel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbl1 = New System.Windows.Forms.Label
        Me.ctrlSuivant = New Valreren.Skin1.ctrlBoutonEncadre
        Me.ctrlPrecedent = New Valreren.Skin1.ctrlBoutonEncadre
        Me.ctrlConserver = New Valreren.Skin1.myRadioButton
        Me.ctrlEFFACER = New Valreren.Skin1.myRadioButton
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
        Me.ctrlQuitter.TabIndex = 3
        '
        'MyPanel1
        '
        Me.MyPanel1.agBorderStyle3D = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.MyPanel1.agRoundCornerRadius = 0
        Me.MyPanel1.Controls.Add(Me.Label3)
        Me.MyPanel1.Controls.Add(Me.Label2)
        Me.MyPanel1.Controls.Add(Me.Label1)
        Me.MyPanel1.Controls.Add(Me.lbl1)
        Me.MyPanel1.Location = New System.Drawing.Point(13, 13)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.Size = New System.Drawing.Size(439, 198)
        Me.MyPanel1.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(36, 150)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(367, 31)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Si vous souhaitez pouvoir choisir un autre plan comptable, cliquez sur 'EFFACER t" & _
            "outes les données'."
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(36, 98)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(367, 42)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Attention ! Si vous décidez de conserver les données déjà saisies, vous serez obl" & _
            "igé d'utiliser le plan comptable actuellement en vigueur dans le dossier 01."
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(36, 65)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(367, 33)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Cet écran vous donne le choix d'installer Valreren soit en conservant ces données, " & _
            "soit en les effaçant."
        '
        'lbl1
        '
        Me.lbl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1.Location = New System.Drawing.Point(36, 15)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(367, 41)
        Me.lbl1.TabIndex = 0
        Me.lbl1.Text = "Vous avez ouvert au moins une fois la comptabilité 01. Il est possible que vous y" & _
            " ayez saisi des données (tests, premières écritures de votre comptabilité perso" & _
            "nnelle, etc.)."
        '
        'ctrlSuivant
        '
        Me.ctrlSuivant.agTextColor = System.Drawing.SystemColors.ControlText
        Me.ctrlSuivant.agTexte = "&Suivant >>"
        Me.ctrlSuivant.agTooltipText = ""
        Me.ctrlSuivant.Enabled = False
        Me.ctrlSuivant.Location = New System.Drawing.Point(163, 282)
        Me.ctrlSuivant.Name = "ctrlSuivant"
        Me.ctrlSuivant.Size = New System.Drawing.Size(112, 45)
        Me.ctrlSuivant.TabIndex = 2
        '
        'ctrlPrecedent
        '
        Me.ctrlPrecedent.agTextColor = System.Drawing.SystemColors.ControlText
        Me.ctrlPrecedent.agTexte = "<< &Précédent"
        Me.ctrlPrecedent.agTooltipText = ""
        Me.ctrlPrecedent.Location = New System.Drawing.Point(13, 282)
        Me.ctrlPrecedent.Name = "ctrlPrecedent"
        Me.ctrlPrecedent.Size = New System.Drawing.Size(112, 45)
        Me.ctrlPrecedent.TabIndex = 4
        '
        'ctrlConserver
        '
        Me.ctrlConserver.AutoSize = True
        Me.ctrlConserver.Location = New System.Drawing.Point(113, 229)
        Me.ctrlConserver.Name = "ctrlConserver"
        Me.ctrlConserver.Size = New System.Drawing.Size(243, 17)
        Me.ctrlConserver.TabIndex = 5
        Me.ctrlConserver.TabStop = True
        Me.ctrlConserver.Text = "CONSERVER les données déjà entrées en 01"
        Me.ctrlConserver.UseVisualStyleBackColor = True
        '
        'ctrlEFFACER
        '
        Me.ctrlEFFACER.AutoSize = True
        Me.ctrlEFFACER.Location = New System.Drawing.Point(113, 252)
        Me.ctrlEFFACER.Name = "ctrlEFFACER"
        Me.ctrlEFFACER.Size = New System.Drawing.Size(256, 17)
        Me.ctrlEFFACER.TabIndex = 6
        Me.ctrlEFFACER.TabStop = True
        Me.ctrlEFFACER.Text = "EFFACER toutes les données déjà entrées en 01"
        Me.ctrlEFFACER.UseVisualStyleBackColor = True
        '
        'frmCreationUtilisateurSuite
        '
        Me.ClientSize = New System.Drawing.Size(464, 339)
        Me.Controls.Add(Me.ctrlEFFACER)
        Me.Controls.Add(Me.ctrlConserver)
        Me.Controls.Add(Me.ctrlPrecedent)
        Me.Controls.Add(Me.ctrlSuivant)
        Me.Controls.Add(Me.MyPanel1)
        Me.Controls.Add(Me.ctrlQuitter)
        Me.KeyPreview = True
        Me.Name = "frmCreationUtilisateurSuite"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Valreren - Installation utilisateur %1 - Données d'essai"
        Me.MyPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ctrlQuitter As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents MyPanel1 As Valreren.Skin1.myPanel
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents ctrlSuivant As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents ctrlPrecedent As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ctrlConserver As Valreren.Skin1.myRadioButton
    Friend WithEvents ctrlEFFACER As Valreren.Skin1.myRadioButton
End Class
