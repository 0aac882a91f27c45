<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChoixUtilisateur
    Inherits modVide

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbl1 = New System.Windows.Forms.Label
        Me.lstUtilisateurs = New System.Windows.Forms.ListBox
        Me.ctrlOuvrir = New Valreren.Skin1.ctrlBoutonEncadre
        Me.ctrlNouveau = New Valreren.Skin1.ctrlBoutonEncadre
        Me.ctrlQuitter = New Valreren.Skin1.ctrlBoutonEncadre
        Me.SuspendLayout()
        '
        'lbl1
        '
        Me.lbl1.Location = New System.Drawing.Point(13, 13)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(439, 20)
        Me.lbl1.TabIndex = 0
        Me.lbl1.Text = "Choisissez la comptabilité à ouvrir :"
        '
        'lstUtilisateurs
        '
        Me.lstUtilisateurs.Location = New System.Drawing.Point(13, 38)
        Me.lstUtilisateurs.Name = "lstUtilisateurs"
        Me.lstUtilisateurs.Size = New System.Drawing.Size(439, 225)
        Me.lstUtilisateurs.TabIndex = 1
        '
        'ctrlOuvrir
        '
        Me.ctrlOuvrir.agTextColor = System.Drawing.SystemColors.ControlText
        Me.ctrlOuvrir.agTexte = "&Ouvrir"
        Me.ctrlOuvrir.agTooltipText = ""
        Me.ctrlOuvrir.Location = New System.Drawing.Point(13, 282)
        Me.ctrlOuvrir.Name = "ctrlOuvrir"
        Me.ctrlOuvrir.Size = New System.Drawing.Size(112, 45)
        Me.ctrlOuvrir.TabIndex = 2
        '
        'ctrlNouveau
        '
        Me.ctrlNouveau.agTextColor = System.Drawing.SystemColors.ControlText
        Me.ctrlNouveau.agTexte = "&Nouvel utilisateur"
        Me.ctrlNouveau.agTooltipText = ""
        Me.ctrlNouveau.Location = New System.Drawing.Point(163, 282)
        Me.ctrlNouveau.Name = "ctrlNouveau"
        Me.ctrlNouveau.Size = New System.Drawing.Size(130, 45)
        Me.ctrlNouveau.TabIndex = 3
        '
        'ctrlQuitter
        '
        Me.ctrlQuitter.agTextColor = System.Drawing.SystemColors.ControlText
        Me.ctrlQuitter.agTexte = "&Quitter"
        Me.ctrlQuitter.agTooltipText = ""
        Me.ctrlQuitter.Location = New System.Drawing.Point(338, 282)
        Me.ctrlQuitter.Name = "ctrlQuitter"
        Me.ctrlQuitter.Size = New System.Drawing.Size(114, 45)
        Me.ctrlQuitter.TabIndex = 4
        '
        'frmChoixUtilisateur
        '
        Me.ClientSize = New System.Drawing.Size(465, 340)
        Me.Controls.Add(Me.lbl1)
        Me.Controls.Add(Me.lstUtilisateurs)
        Me.Controls.Add(Me.ctrlOuvrir)
        Me.Controls.Add(Me.ctrlNouveau)
        Me.Controls.Add(Me.ctrlQuitter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChoixUtilisateur"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Valreren - Choix de l'utilisateur"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents lstUtilisateurs As System.Windows.Forms.ListBox
    Friend WithEvents ctrlOuvrir As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents ctrlNouveau As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents ctrlQuitter As Valreren.Skin1.ctrlBoutonEncadre
End Class
