<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRechercheGrille
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnSuivant = New System.Windows.Forms.Button
        Me.btnAnnuler = New System.Windows.Forms.Button
        Me.btnPrecedent = New System.Windows.Forms.Button
        Me.rbDebutChamp = New System.Windows.Forms.RadioButton
        Me.rbDansChamp = New System.Windows.Forms.RadioButton
        Me.cbRecherche = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'btnSuivant
        '
        Me.btnSuivant.Enabled = False
        Me.btnSuivant.Location = New System.Drawing.Point(307, 6)
        Me.btnSuivant.Name = "btnSuivant"
        Me.btnSuivant.Size = New System.Drawing.Size(64, 23)
        Me.btnSuivant.TabIndex = 1
        Me.btnSuivant.Text = "&Suivant"
        Me.btnSuivant.UseVisualStyleBackColor = True
        '
        'btnAnnuler
        '
        Me.btnAnnuler.Location = New System.Drawing.Point(447, 6)
        Me.btnAnnuler.Name = "btnAnnuler"
        Me.btnAnnuler.Size = New System.Drawing.Size(60, 23)
        Me.btnAnnuler.TabIndex = 3
        Me.btnAnnuler.Text = "&Annuler"
        Me.btnAnnuler.UseVisualStyleBackColor = True
        '
        'btnPrecedent
        '
        Me.btnPrecedent.Enabled = False
        Me.btnPrecedent.Location = New System.Drawing.Point(377, 6)
        Me.btnPrecedent.Name = "btnPrecedent"
        Me.btnPrecedent.Size = New System.Drawing.Size(64, 23)
        Me.btnPrecedent.TabIndex = 2
        Me.btnPrecedent.Text = "&Précédent"
        Me.btnPrecedent.UseVisualStyleBackColor = True
        '
        'rbDebutChamp
        '
        Me.rbDebutChamp.AutoSize = True
        Me.rbDebutChamp.Checked = True
        Me.rbDebutChamp.Location = New System.Drawing.Point(12, 38)
        Me.rbDebutChamp.Name = "rbDebutChamp"
        Me.rbDebutChamp.Size = New System.Drawing.Size(118, 17)
        Me.rbDebutChamp.TabIndex = 4
        Me.rbDebutChamp.TabStop = True
        Me.rbDebutChamp.Text = "En &début de champ"
        Me.rbDebutChamp.UseVisualStyleBackColor = True
        '
        'rbDansChamp
        '
        Me.rbDansChamp.AutoSize = True
        Me.rbDansChamp.Location = New System.Drawing.Point(142, 38)
        Me.rbDansChamp.Name = "rbDansChamp"
        Me.rbDansChamp.Size = New System.Drawing.Size(159, 17)
        Me.rbDansChamp.TabIndex = 5
        Me.rbDansChamp.Text = "&N'importe ou dans le  champ"
        Me.rbDansChamp.UseVisualStyleBackColor = True
        '
        'cbRecherche
        '
        Me.cbRecherche.FormattingEnabled = True
        Me.cbRecherche.Location = New System.Drawing.Point(12, 8)
        Me.cbRecherche.Name = "cbRecherche"
        Me.cbRecherche.Size = New System.Drawing.Size(286, 21)
        Me.cbRecherche.Sorted = True
        Me.cbRecherche.TabIndex = 0
        '
        'frmRechercheGrille
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(519, 65)
        Me.ControlBox = False
        Me.Controls.Add(Me.cbRecherche)
        Me.Controls.Add(Me.rbDansChamp)
        Me.Controls.Add(Me.rbDebutChamp)
        Me.Controls.Add(Me.btnPrecedent)
        Me.Controls.Add(Me.btnAnnuler)
        Me.Controls.Add(Me.btnSuivant)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRechercheGrille"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Rechercher dans la colonne : "
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSuivant As System.Windows.Forms.Button
    Friend WithEvents btnAnnuler As System.Windows.Forms.Button
    Friend WithEvents btnPrecedent As System.Windows.Forms.Button
    Friend WithEvents rbDebutChamp As System.Windows.Forms.RadioButton
    Friend WithEvents rbDansChamp As System.Windows.Forms.RadioButton
    Friend WithEvents cbRecherche As System.Windows.Forms.ComboBox
End Class
