<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlFirstPreviousNextLast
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnFirst = New Valreren.Skin1.myButton()
        Me.btnPrevious = New Valreren.Skin1.myButton()
        Me.btnNext = New Valreren.Skin1.myButton()
        Me.btnLast = New Valreren.Skin1.myButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnLast)
        Me.GroupBox1.Controls.Add(Me.btnNext)
        Me.GroupBox1.Controls.Add(Me.btnPrevious)
        Me.GroupBox1.Controls.Add(Me.btnFirst)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(178, 46)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'btnFirst
        '
        Me.btnFirst.Location = New System.Drawing.Point(8, 14)
        Me.btnFirst.Name = "btnFirst"
        Me.btnFirst.Size = New System.Drawing.Size(38, 24)
        Me.btnFirst.TabIndex = 0
        Me.btnFirst.Text = "|<"
        Me.ToolTip1.SetToolTip(Me.btnFirst, "Premier enregistrement (Ctrl+Début)")
        '
        'btnPrevious
        '
        Me.btnPrevious.Location = New System.Drawing.Point(49, 14)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(38, 24)
        Me.btnPrevious.TabIndex = 1
        Me.btnPrevious.Text = "<"
        Me.ToolTip1.SetToolTip(Me.btnPrevious, "Enregistrement précédent (Ctrl+Page précédente)")
        '
        'btnNext
        '
        Me.btnNext.Location = New System.Drawing.Point(90, 14)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(38, 24)
        Me.btnNext.TabIndex = 2
        Me.btnNext.Text = ">"
        Me.ToolTip1.SetToolTip(Me.btnNext, "Enregistrement suivant (Ctrl+Page suivante)")
        '
        'btnLast
        '
        Me.btnLast.Location = New System.Drawing.Point(131, 14)
        Me.btnLast.Name = "btnLast"
        Me.btnLast.Size = New System.Drawing.Size(38, 24)
        Me.btnLast.TabIndex = 3
        Me.btnLast.Text = ">|"
        Me.ToolTip1.SetToolTip(Me.btnLast, "Dernier enregistrement (Ctrl+Fin)")
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipTitle = "Aide"
        '
        'ctrlFirstPreviousNextLast
        '
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "ctrlFirstPreviousNextLast"
        Me.Size = New System.Drawing.Size(178, 47)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnFirst As Valreren.Skin1.myButton
    Friend WithEvents btnPrevious As Valreren.Skin1.myButton
    Friend WithEvents btnNext As Valreren.Skin1.myButton
    Friend WithEvents btnLast As Valreren.Skin1.myButton
End Class
