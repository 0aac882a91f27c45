<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlEnregistrerAnnuler
    Inherits System.Windows.Forms.UserControl

    'UserControl remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le concepteur Windows Form
    'Elle peut être modifiée à l'aide du concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnAnnuler = New Valreren.Skin1.myButton()
        Me.btnEnregistrer = New Valreren.Skin1.myButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnAnnuler)
        Me.GroupBox1.Controls.Add(Me.btnEnregistrer)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(187, 44)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'btnAnnuler
        '
        Me.btnAnnuler.ImageIndex = 0
        Me.btnAnnuler.Location = New System.Drawing.Point(97, 12)
        Me.btnAnnuler.Name = "btnAnnuler"
        Me.btnAnnuler.Size = New System.Drawing.Size(83, 24)
        Me.btnAnnuler.TabIndex = 3
        Me.btnAnnuler.Text = "&Annuler"
        Me.ToolTip1.SetToolTip(Me.btnAnnuler, "Abandonne toutes les modifications en cours et remet toutes les zones dans leur é" &
        "tat initial (Equivalent clavier : Echap)")
        '
        'btnEnregistrer
        '
        Me.btnEnregistrer.ImageIndex = 0
        Me.btnEnregistrer.Location = New System.Drawing.Point(8, 12)
        Me.btnEnregistrer.Name = "btnEnregistrer"
        Me.btnEnregistrer.Size = New System.Drawing.Size(83, 24)
        Me.btnEnregistrer.TabIndex = 0
        Me.btnEnregistrer.Text = "&Enregistrer"
        Me.ToolTip1.SetToolTip(Me.btnEnregistrer, "Accepte la saisie et enregistre dans les fichiers")
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipTitle = "Aide"
        '
        'ctrlEnregistrerAnnuler
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "ctrlEnregistrerAnnuler"
        Me.Size = New System.Drawing.Size(191, 44)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnEnregistrer As Valreren.Skin1.myButton
    Friend WithEvents btnAnnuler As Valreren.Skin1.myButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
