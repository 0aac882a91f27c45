<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChangementExercice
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
        Me.lstExercices = New System.Windows.Forms.ListBox
        Me.ctrlOuvrir = New Valreren.Skin1.ctrlBoutonEncadre
        Me.ctrlAnnuler = New Valreren.Skin1.ctrlBoutonEncadre
        Me.SuspendLayout()
        '
        'lbl1
        '
        Me.lbl1.Location = New System.Drawing.Point(13, 13)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(300, 20)
        Me.lbl1.Text = "Choisissez l'exercice à ouvrir :"
        '
        'lstExercices
        '
        Me.lstExercices.Location = New System.Drawing.Point(13, 38)
        Me.lstExercices.Name = "lstExercices"
        Me.lstExercices.Size = New System.Drawing.Size(300, 160)
        Me.lstExercices.TabIndex = 1
        '
        'ctrlOuvrir
        '
        Me.ctrlOuvrir.agTextColor = System.Drawing.SystemColors.ControlText
        Me.ctrlOuvrir.agTexte = "&Ouvrir"
        Me.ctrlOuvrir.agTooltipText = ""
        Me.ctrlOuvrir.Location = New System.Drawing.Point(13, 212)
        Me.ctrlOuvrir.Name = "ctrlOuvrir"
        Me.ctrlOuvrir.Size = New System.Drawing.Size(112, 45)
        Me.ctrlOuvrir.TabIndex = 2
        '
        'ctrlAnnuler
        '
        Me.ctrlAnnuler.agTextColor = System.Drawing.SystemColors.ControlText
        Me.ctrlAnnuler.agTexte = "&Annuler"
        Me.ctrlAnnuler.agTooltipText = ""
        Me.ctrlAnnuler.Location = New System.Drawing.Point(201, 212)
        Me.ctrlAnnuler.Name = "ctrlAnnuler"
        Me.ctrlAnnuler.Size = New System.Drawing.Size(112, 45)
        Me.ctrlAnnuler.TabIndex = 3
        '
        'frmChangementExercice
        '
        Me.ClientSize = New System.Drawing.Size(326, 270)
        Me.Controls.Add(Me.lbl1)
        Me.Controls.Add(Me.lstExercices)
        Me.Controls.Add(Me.ctrlOuvrir)
        Me.Controls.Add(Me.ctrlAnnuler)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChangementExercice"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Choix de l'exercice"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents lstExercices As System.Windows.Forms.ListBox
    Friend WithEvents ctrlOuvrir As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents ctrlAnnuler As Valreren.Skin1.ctrlBoutonEncadre
End Class
