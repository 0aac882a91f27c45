<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlCpteTres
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
        Me.Saisie = New System.Windows.Forms.ComboBox()
        Me.lblLibelle = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'Saisie
        '
        Me.Saisie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Saisie.DropDownWidth = 180
        Me.Saisie.Location = New System.Drawing.Point(0, 0)
        Me.Saisie.Name = "Saisie"
        Me.Saisie.Size = New System.Drawing.Size(106, 21)
        Me.Saisie.TabIndex = 0
        '
        'lblLibelle
        '
        Me.lblLibelle.Location = New System.Drawing.Point(110, 3)
        Me.lblLibelle.Name = "lblLibelle"
        Me.lblLibelle.Size = New System.Drawing.Size(150, 16)
        Me.lblLibelle.TabIndex = 1
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipTitle = "Aide"
        '
        'ctrlCpteTres
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblLibelle)
        Me.Controls.Add(Me.Saisie)
        Me.Name = "ctrlCpteTres"
        Me.Size = New System.Drawing.Size(260, 22)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Saisie As System.Windows.Forms.ComboBox
    Friend WithEvents lblLibelle As System.Windows.Forms.Label
End Class
