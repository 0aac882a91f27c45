<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlAnnee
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
        Me.lblAnnee = New System.Windows.Forms.Label()
        Me.cbAnnee = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'lblAnnee
        '
        Me.lblAnnee.Location = New System.Drawing.Point(0, 4)
        Me.lblAnnee.Name = "lblAnnee"
        Me.lblAnnee.Size = New System.Drawing.Size(45, 16)
        Me.lblAnnee.TabIndex = 0
        Me.lblAnnee.Text = "Année"
        '
        'cbAnnee
        '
        Me.cbAnnee.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAnnee.Location = New System.Drawing.Point(48, 1)
        Me.cbAnnee.Name = "cbAnnee"
        Me.cbAnnee.Size = New System.Drawing.Size(65, 21)
        Me.cbAnnee.TabIndex = 1
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipTitle = "Aide"
        '
        'ctrlAnnee
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cbAnnee)
        Me.Controls.Add(Me.lblAnnee)
        Me.Name = "ctrlAnnee"
        Me.Size = New System.Drawing.Size(116, 24)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cbAnnee As System.Windows.Forms.ComboBox
    Friend WithEvents lblAnnee As System.Windows.Forms.Label
End Class
