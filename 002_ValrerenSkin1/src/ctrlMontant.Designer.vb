<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlMontant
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
        Me.lblDevise = New System.Windows.Forms.Label()
        Me.lblConversion = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'Saisie
        '
        Me.Saisie.Location = New System.Drawing.Point(0, 0)
        Me.Saisie.MaxLength = 15
        Me.Saisie.Name = "Saisie"
        Me.Saisie.Size = New System.Drawing.Size(106, 20)
        Me.Saisie.TabIndex = 0
        Me.Saisie.Text = "0,00"
        Me.Saisie.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDevise
        '
        Me.lblDevise.Location = New System.Drawing.Point(110, 3)
        Me.lblDevise.Name = "lblDevise"
        Me.lblDevise.Size = New System.Drawing.Size(20, 16)
        Me.lblDevise.TabIndex = 1
        Me.lblDevise.Text = "€"
        '
        'lblConversion
        '
        Me.lblConversion.Location = New System.Drawing.Point(178, 3)
        Me.lblConversion.Name = "lblConversion"
        Me.lblConversion.Size = New System.Drawing.Size(100, 16)
        Me.lblConversion.TabIndex = 2
        Me.lblConversion.Visible = False
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipTitle = "Aide"
        '
        'ctrlMontant
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblConversion)
        Me.Controls.Add(Me.lblDevise)
        Me.Controls.Add(Me.Saisie)
        Me.Name = "ctrlMontant"
        Me.Size = New System.Drawing.Size(280, 22)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Saisie As System.Windows.Forms.TextBox
    Friend WithEvents lblDevise As System.Windows.Forms.Label
    Friend WithEvents lblConversion As System.Windows.Forms.Label
End Class
