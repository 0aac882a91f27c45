<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Formpourlestests
    Inherits modVide

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbl1 = New System.Windows.Forms.Label
        Me.CtrlExit1 = New Valreren.Skin1.ctrlExit
        Me.SuspendLayout()
        '
        'lbl1
        '
        Me.lbl1.Location = New System.Drawing.Point(12, 12)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(300, 40)
        Me.lbl1.Text = "Aucun développement en cours."
        '
        'CtrlExit1
        '
        Me.CtrlExit1.Location = New System.Drawing.Point(256, 60)
        Me.CtrlExit1.Name = "CtrlExit1"
        Me.CtrlExit1.Size = New System.Drawing.Size(56, 44)
        Me.CtrlExit1.TabIndex = 1
        '
        'Formpourlestests
        '
        Me.ClientSize = New System.Drawing.Size(324, 114)
        Me.Controls.Add(Me.lbl1)
        Me.Controls.Add(Me.CtrlExit1)
        Me.KeyPreview = True
        Me.Name = "Formpourlestests"
        Me.Text = "En cours"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents CtrlExit1 As Valreren.Skin1.ctrlExit
End Class
