<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreationUtilisateur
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
        Me.ctrlQuitter = New Valreren.Skin1.ctrlBoutonEncadre()
        Me.MyPanel1 = New Valreren.Skin1.myPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl2 = New System.Windows.Forms.Label()
        Me.lbl1 = New System.Windows.Forms.Label()
        Me.lblNom = New System.Windows.Forms.Label()
        Me.lblcode = New System.Windows.Forms.Label()
        Me.ctrlSuivant = New Valreren.Skin1.ctrlBoutonEncadre()
        Me.ctrlNom = New Valreren.Skin1.ctrlSaisie()
        Me.ctrlCode = New Valreren.Skin1.ctrlSaisie()
        Me.ctrlPrecedent = New Valreren.Skin1.ctrlBoutonEncadre()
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
        Me.MyPanel1.Controls.Add(Me.Label2)
        Me.MyPanel1.Controls.Add(Me.Label1)
        Me.MyPanel1.Controls.Add(Me.lbl2)
        Me.MyPanel1.Controls.Add(Me.lbl1)
        Me.MyPanel1.Location = New System.Drawing.Point(13, 13)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.Size = New System.Drawing.Size(439, 141)
        Me.MyPanel1.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(23, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 25)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "•"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(23, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(16, 25)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "•"
        '
        'lbl2
        '
        Me.lbl2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2.Location = New System.Drawing.Point(45, 77)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(365, 51)
        Me.lbl2.TabIndex = 1
        Me.lbl2.Text = "Label1"
        '
        'lbl1
        '
        Me.lbl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1.Location = New System.Drawing.Point(45, 17)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(365, 51)
        Me.lbl1.TabIndex = 0
        Me.lbl1.Text = "Label1"
        '
        'lblNom
        '
        Me.lblNom.AutoSize = True
        Me.lblNom.Location = New System.Drawing.Point(22, 187)
        Me.lblNom.Name = "lblNom"
        Me.lblNom.Size = New System.Drawing.Size(93, 13)
        Me.lblNom.TabIndex = 2
        Me.lblNom.Text = "Nom utilisateur %1"
        '
        'lblcode
        '
        Me.lblcode.AutoSize = True
        Me.lblcode.Location = New System.Drawing.Point(22, 225)
        Me.lblcode.Name = "lblcode"
        Me.lblcode.Size = New System.Drawing.Size(96, 13)
        Me.lblcode.TabIndex = 3
        Me.lblcode.Text = "Code utilisateur %1"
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
        'ctrlNom
        '
        Me.ctrlNom.agAutoriserAlpha = True
        Me.ctrlNom.agAutoriserAutres = True
        Me.ctrlNom.agAutoriserBlanc = True
        Me.ctrlNom.agAutoriserMoins = True
        Me.ctrlNom.agAutoriserNum = True
        Me.ctrlNom.agAutoriserVirgule = True
        Me.ctrlNom.agCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ctrlNom.agMaxChar = 50
        Me.ctrlNom.agMultiline = False
        Me.ctrlNom.agObligatoire = False
        Me.ctrlNom.agTaillePolice = 8.25!
        Me.ctrlNom.agTrimSaisie = True
        Me.ctrlNom.agValue = ""
        Me.ctrlNom.Location = New System.Drawing.Point(142, 187)
        Me.ctrlNom.Name = "ctrlNom"
        Me.ctrlNom.Size = New System.Drawing.Size(310, 22)
        Me.ctrlNom.TabIndex = 0
        '
        'ctrlCode
        '
        Me.ctrlCode.agAutoriserAlpha = True
        Me.ctrlCode.agAutoriserAutres = False
        Me.ctrlCode.agAutoriserBlanc = False
        Me.ctrlCode.agAutoriserMoins = False
        Me.ctrlCode.agAutoriserNum = True
        Me.ctrlCode.agAutoriserVirgule = False
        Me.ctrlCode.agCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ctrlCode.agMaxChar = 6
        Me.ctrlCode.agMultiline = False
        Me.ctrlCode.agObligatoire = True
        Me.ctrlCode.agTaillePolice = 8.25!
        Me.ctrlCode.agTrimSaisie = True
        Me.ctrlCode.agValue = ""
        Me.ctrlCode.Location = New System.Drawing.Point(142, 225)
        Me.ctrlCode.Name = "ctrlCode"
        Me.ctrlCode.Size = New System.Drawing.Size(71, 22)
        Me.ctrlCode.TabIndex = 1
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
        'frmCreationUtilisateur
        '
        Me.ClientSize = New System.Drawing.Size(464, 339)
        Me.Controls.Add(Me.ctrlPrecedent)
        Me.Controls.Add(Me.ctrlCode)
        Me.Controls.Add(Me.ctrlNom)
        Me.Controls.Add(Me.ctrlSuivant)
        Me.Controls.Add(Me.lblcode)
        Me.Controls.Add(Me.lblNom)
        Me.Controls.Add(Me.MyPanel1)
        Me.Controls.Add(Me.ctrlQuitter)
        Me.KeyPreview = True
        Me.Name = "frmCreationUtilisateur"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Valreren - Mise à jour utilisateur ?? - Nom et code"
        Me.MyPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ctrlQuitter As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents MyPanel1 As myPanel
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents lbl2 As System.Windows.Forms.Label
    Friend WithEvents lblNom As System.Windows.Forms.Label
    Friend WithEvents lblcode As System.Windows.Forms.Label
    Friend WithEvents ctrlSuivant As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents ctrlNom As Valreren.Skin1.ctrlSaisie
    Friend WithEvents ctrlCode As Valreren.Skin1.ctrlSaisie
    Friend WithEvents ctrlPrecedent As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
