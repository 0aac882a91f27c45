Partial Public Class frmMotDePasse
  Inherits modTooltipAide

  Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(disposing)
  End Sub

  Private components As System.ComponentModel.IContainer

  'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
  'Elle peut être modifiée à l'aide du Concepteur Windows Form. 
  'Ne la modifiez pas à l'aide de l'éditeur de code.
  Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
  Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
  'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
  'Elle peut être modifiée à l'aide du Concepteur Windows Form. 
  'Ne la modifiez pas à l'aide de l'éditeur de code.
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Me.TextBox1 = New System.Windows.Forms.TextBox()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
    Me.SuspendLayout()
    '
    'TextBox1
    '
    Me.TextBox1.Location = New System.Drawing.Point(180, 28)
    Me.TextBox1.Name = "TextBox1"
    Me.TextBox1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
    Me.TextBox1.Size = New System.Drawing.Size(116, 20)
    Me.TextBox1.TabIndex = 0
    '
    'Label1
    '
    Me.Label1.Location = New System.Drawing.Point(4, 32)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(156, 20)
    Me.Label1.TabIndex = 2
    Me.Label1.Text = "Mot de passe général"
    Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'ToolTip1
    '
    Me.ToolTip1.IsBalloon = True
    Me.ToolTip1.ShowAlways = True
    '
    'frmMotDePasse
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.ClientSize = New System.Drawing.Size(446, 79)
    Me.Controls.Add(Me.TextBox1)
    Me.Controls.Add(Me.Label1)
    Me.HelpProvider1.SetHelpKeyword(Me, "Paramètres utilisateur")
    Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
    Me.HelpProvider1.SetHelpString(Me, "Paramètres utilisateur")
    Me.Name = "frmMotDePasse"
    Me.HelpProvider1.SetShowHelp(Me, True)
    Me.ShowInTaskbar = False
    Me.Controls.SetChildIndex(Me.Label1, 0)
    Me.Controls.SetChildIndex(Me.TextBox1, 0)
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub

End Class
