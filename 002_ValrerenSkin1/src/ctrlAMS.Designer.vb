<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ctrlAMS
    Inherits System.Windows.Forms.UserControl

    'UserControl remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.S = New Valreren.Skin1.myButton
        Me.M = New Valreren.Skin1.myButton
        Me.A = New Valreren.Skin1.myButton
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.S)
        Me.GroupBox1.Controls.Add(Me.M)
        Me.GroupBox1.Controls.Add(Me.A)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(276, 44)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'S
        '
        Me.S.ImageIndex = 0
        Me.S.Location = New System.Drawing.Point(186, 12)
        Me.S.Name = "S"
        Me.S.Size = New System.Drawing.Size(83, 24)
        Me.S.TabIndex = 4
        Me.S.Text = "&Supprimer"
        Me.ToolTip1.SetToolTip(Me.S, "Permet de supprimer un enregistrement")
        '
        'M
        '
        Me.M.ImageIndex = 0
        Me.M.Location = New System.Drawing.Point(97, 12)
        Me.M.Name = "M"
        Me.M.Size = New System.Drawing.Size(83, 24)
        Me.M.TabIndex = 3
        Me.M.Text = "&Modifier"
        Me.ToolTip1.SetToolTip(Me.M, "Permet de modifier un enregistrement existant")
        '
        'A
        '
        Me.A.ImageIndex = 0
        Me.A.Location = New System.Drawing.Point(8, 12)
        Me.A.Name = "A"
        Me.A.Size = New System.Drawing.Size(83, 24)
        Me.A.TabIndex = 0
        Me.A.Text = "&Ajouter"
        Me.ToolTip1.SetToolTip(Me.A, "Permet d'ajouter un nouvel enregistrement")
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipTitle = "Aide"
        '
        'ctrlAMS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "ctrlAMS"
        Me.Size = New System.Drawing.Size(280, 48)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents A As Valreren.Skin1.myButton
    Friend WithEvents S As Valreren.Skin1.myButton
    Friend WithEvents M As Valreren.Skin1.myButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
