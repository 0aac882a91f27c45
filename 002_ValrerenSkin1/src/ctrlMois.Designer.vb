<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlMois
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
        Me.lblMois = New System.Windows.Forms.Label()
        Me.cbMois = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'lblMois
        '
        Me.lblMois.Location = New System.Drawing.Point(0, 4)
        Me.lblMois.Name = "lblMois"
        Me.lblMois.Size = New System.Drawing.Size(40, 16)
        Me.lblMois.TabIndex = 0
        Me.lblMois.Text = "Mois"
        '
        'cbMois
        '
        Me.cbMois.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMois.Location = New System.Drawing.Point(42, 1)
        Me.cbMois.MaxDropDownItems = 12
        Me.cbMois.Name = "cbMois"
        Me.cbMois.Size = New System.Drawing.Size(118, 21)
        Me.cbMois.TabIndex = 1
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipTitle = "Aide"
        '
        'ctrlMois
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cbMois)
        Me.Controls.Add(Me.lblMois)
        Me.Name = "ctrlMois"
        Me.Size = New System.Drawing.Size(164, 24)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cbMois As System.Windows.Forms.ComboBox
    Friend WithEvents lblMois As System.Windows.Forms.Label
End Class
