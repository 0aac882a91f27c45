<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLSV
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
        Me.lblAstuce = New System.Windows.Forms.Label
        Me.cbNePasAfficher = New Valreren.Skin1.myCheckBox
        Me.ctrlSuivante = New Valreren.Skin1.ctrlBoutonEncadre
        Me.ctrlFermer = New Valreren.Skin1.ctrlBoutonEncadre
        Me.SuspendLayout()
        '
        'lblAstuce
        '
        Me.lblAstuce.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAstuce.Location = New System.Drawing.Point(13, 13)
        Me.lblAstuce.Name = "lblAstuce"
        Me.lblAstuce.Padding = New System.Windows.Forms.Padding(8)
        Me.lblAstuce.Size = New System.Drawing.Size(439, 160)
        Me.lblAstuce.TabIndex = 0
        '
        'cbNePasAfficher
        '
        Me.cbNePasAfficher.Location = New System.Drawing.Point(13, 182)
        Me.cbNePasAfficher.Name = "cbNePasAfficher"
        Me.cbNePasAfficher.Size = New System.Drawing.Size(439, 20)
        Me.cbNePasAfficher.TabIndex = 1
        Me.cbNePasAfficher.Text = "Ne plus afficher ces astuces au démarrage"
        '
        'ctrlSuivante
        '
        Me.ctrlSuivante.agTextColor = System.Drawing.SystemColors.ControlText
        Me.ctrlSuivante.agTexte = "&Astuce suivante"
        Me.ctrlSuivante.agTooltipText = ""
        Me.ctrlSuivante.Location = New System.Drawing.Point(13, 215)
        Me.ctrlSuivante.Name = "ctrlSuivante"
        Me.ctrlSuivante.Size = New System.Drawing.Size(130, 45)
        Me.ctrlSuivante.TabIndex = 2
        '
        'ctrlFermer
        '
        Me.ctrlFermer.agTextColor = System.Drawing.SystemColors.ControlText
        Me.ctrlFermer.agTexte = "&Fermer"
        Me.ctrlFermer.agTooltipText = ""
        Me.ctrlFermer.Location = New System.Drawing.Point(338, 215)
        Me.ctrlFermer.Name = "ctrlFermer"
        Me.ctrlFermer.Size = New System.Drawing.Size(114, 45)
        Me.ctrlFermer.TabIndex = 3
        '
        'frmLSV
        '
        Me.ClientSize = New System.Drawing.Size(465, 272)
        Me.Controls.Add(Me.lblAstuce)
        Me.Controls.Add(Me.cbNePasAfficher)
        Me.Controls.Add(Me.ctrlSuivante)
        Me.Controls.Add(Me.ctrlFermer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLSV"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Le saviez-vous ?"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblAstuce As System.Windows.Forms.Label
    Friend WithEvents cbNePasAfficher As Valreren.Skin1.myCheckBox
    Friend WithEvents ctrlSuivante As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents ctrlFermer As Valreren.Skin1.ctrlBoutonEncadre
End Class
