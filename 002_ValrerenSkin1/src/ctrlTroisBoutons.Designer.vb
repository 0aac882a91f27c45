<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlTroisBoutons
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
        Me.btn3 = New Valreren.Skin1.myButton()
        Me.btn2 = New Valreren.Skin1.myButton()
        Me.btn1 = New Valreren.Skin1.myButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btn3)
        Me.GroupBox1.Controls.Add(Me.btn2)
        Me.GroupBox1.Controls.Add(Me.btn1)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(279, 44)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'btn3
        '
        Me.btn3.ImageIndex = 0
        Me.btn3.Location = New System.Drawing.Point(186, 12)
        Me.btn3.Name = "btn3"
        Me.btn3.Size = New System.Drawing.Size(83, 24)
        Me.btn3.TabIndex = 4
        Me.btn3.Text = "Bouton 3"
        Me.ToolTip1.SetToolTip(Me.btn3, "Tooltip du bouton 3")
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
        'ctrlTroisBoutons
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "ctrlTroisBoutons"
        Me.Size = New System.Drawing.Size(283, 44)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btn1 As Valreren.Skin1.myButton
    Friend WithEvents btn2 As Valreren.Skin1.myButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btn3 As Valreren.Skin1.myButton

End Class
