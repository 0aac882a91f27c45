<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVerifierStructureBase
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Gauge = New System.Windows.Forms.ProgressBar
        Me.Message = New System.Windows.Forms.TextBox
        Me.Texte = New System.Windows.Forms.TextBox
        Me.CheminBase = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Gauge
        '
        Me.Gauge.Location = New System.Drawing.Point(12, 261)
        Me.Gauge.Name = "Gauge"
        Me.Gauge.Size = New System.Drawing.Size(467, 23)
        Me.Gauge.TabIndex = 7
        '
        'Message
        '
        Me.Message.AcceptsReturn = True
        Me.Message.BackColor = System.Drawing.SystemColors.Window
        Me.Message.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Message.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Message.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Message.Location = New System.Drawing.Point(12, 38)
        Me.Message.MaxLength = 0
        Me.Message.Name = "Message"
        Me.Message.ReadOnly = True
        Me.Message.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Message.Size = New System.Drawing.Size(467, 20)
        Me.Message.TabIndex = 6
        '
        'Texte
        '
        Me.Texte.AcceptsReturn = True
        Me.Texte.BackColor = System.Drawing.SystemColors.Window
        Me.Texte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Texte.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Texte.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Texte.Location = New System.Drawing.Point(12, 64)
        Me.Texte.MaxLength = 0
        Me.Texte.Multiline = True
        Me.Texte.Name = "Texte"
        Me.Texte.ReadOnly = True
        Me.Texte.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Texte.Size = New System.Drawing.Size(467, 191)
        Me.Texte.TabIndex = 5
        '
        'CheminBase
        '
        Me.CheminBase.AcceptsReturn = True
        Me.CheminBase.BackColor = System.Drawing.SystemColors.Window
        Me.CheminBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CheminBase.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CheminBase.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CheminBase.Location = New System.Drawing.Point(13, 12)
        Me.CheminBase.MaxLength = 0
        Me.CheminBase.Name = "CheminBase"
        Me.CheminBase.ReadOnly = True
        Me.CheminBase.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheminBase.Size = New System.Drawing.Size(467, 20)
        Me.CheminBase.TabIndex = 8
        '
        'frmVerifierStructureBase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(492, 297)
        Me.ControlBox = False
        Me.Controls.Add(Me.CheminBase)
        Me.Controls.Add(Me.Gauge)
        Me.Controls.Add(Me.Message)
        Me.Controls.Add(Me.Texte)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVerifierStructureBase"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Vérification de la structure des données - Veuillez patienter..."
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Gauge As System.Windows.Forms.ProgressBar
    Public WithEvents Message As System.Windows.Forms.TextBox
    Public WithEvents Texte As System.Windows.Forms.TextBox
    Public WithEvents CheminBase As System.Windows.Forms.TextBox
End Class
