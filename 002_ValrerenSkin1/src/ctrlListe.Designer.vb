<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlListe
    Inherits System.Windows.Forms.UserControl

    'UserControl remplace la méthode Dispose pour nettoyer la liste des composants.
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
        Me.components = New System.ComponentModel.Container()
        Me.Saisie = New System.Windows.Forms.TextBox()
        Me.BoutonListe = New System.Windows.Forms.Button()
        Me.lblLibelle = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'Saisie
        '
        Me.Saisie.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Saisie.Location = New System.Drawing.Point(0, 0)
        Me.Saisie.MaxLength = 6
        Me.Saisie.Name = "Saisie"
        Me.Saisie.Size = New System.Drawing.Size(68, 20)
        Me.Saisie.TabIndex = 0
        '
        'BoutonListe
        '
        Me.BoutonListe.Location = New System.Drawing.Point(69, 0)
        Me.BoutonListe.Name = "BoutonListe"
        Me.BoutonListe.Size = New System.Drawing.Size(20, 20)
        Me.BoutonListe.TabIndex = 1
        Me.BoutonListe.TabStop = False
        Me.BoutonListe.Text = "..."
        Me.ToolTip1.SetToolTip(Me.BoutonListe, "Affiche la liste (F4)")
        '
        'lblLibelle
        '
        Me.lblLibelle.Location = New System.Drawing.Point(110, 3)
        Me.lblLibelle.Name = "lblLibelle"
        Me.lblLibelle.Size = New System.Drawing.Size(200, 16)
        Me.lblLibelle.TabIndex = 2
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipTitle = "Aide"
        '
        'ctrlListe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblLibelle)
        Me.Controls.Add(Me.BoutonListe)
        Me.Controls.Add(Me.Saisie)
        Me.Name = "ctrlListe"
        Me.Size = New System.Drawing.Size(310, 22)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Saisie As System.Windows.Forms.TextBox
    Friend WithEvents BoutonListe As System.Windows.Forms.Button
    Friend WithEvents lblLibelle As System.Windows.Forms.Label
End Class
