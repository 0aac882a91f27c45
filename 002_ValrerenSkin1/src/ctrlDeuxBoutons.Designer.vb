<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlDeuxBoutons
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

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btn2 = New Valreren.Skin1.myButton()
        Me.btn1 = New Valreren.Skin1.myButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btn2)
        Me.GroupBox1.Controls.Add(Me.btn1)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(187, 44)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'btn2
        '
        Me.btn2.ImageIndex = 0
        Me.btn2.Location = New System.Drawing.Point(97, 12)
        Me.btn2.Name = "btn2"
        Me.btn2.Size = New System.Drawing.Size(83, 24)
        Me.btn2.TabIndex = 3
        Me.btn2.Text = "Bouton 2"
        Me.ToolTip1.SetToolTip(Me.btn2, "Tooltip du bouton 2")
        '
        'btn1
        '
        Me.btn1.ImageIndex = 0
        Me.btn1.Location = New System.Drawing.Point(8, 12)
        Me.btn1.Name = "btn1"
        Me.btn1.Size = New System.Drawing.Size(83, 24)
        Me.btn1.TabIndex = 0
        Me.btn1.Text = "Bouton 1"
        Me.ToolTip1.SetToolTip(Me.btn1, "Tooltip du bouton 1")
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipTitle = "Aide"
        '
        'ctrlDeuxBoutons
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "ctrlDeuxBoutons"
        Me.Size = New System.Drawing.Size(191, 44)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btn1 As Valreren.Skin1.myButton
    Friend WithEvents btn2 As Valreren.Skin1.myButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
