<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReorganisationFichiers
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
        Me.txtJournal = New System.Windows.Forms.TextBox
        Me.ctrlLancer = New Valreren.Skin1.ctrlBoutonEncadre
        Me.CtrlExit1 = New Valreren.Skin1.ctrlExit
        Me.SuspendLayout()
        '
        'lbl1
        '
        Me.lbl1.Location = New System.Drawing.Point(12, 12)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(520, 44)
        Me.lbl1.Text = "La réorganisation supprime les écritures sans date, contrôle l'intégrité des écritures et compacte les fichiers. " & _
            "Faites d'abord une sauvegarde de vos données."
        '
        'txtJournal
        '
        Me.txtJournal.Location = New System.Drawing.Point(12, 60)
        Me.txtJournal.Multiline = True
        Me.txtJournal.Name = "txtJournal"
        Me.txtJournal.ReadOnly = True
        Me.txtJournal.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtJournal.Size = New System.Drawing.Size(520, 220)
        Me.txtJournal.TabIndex = 2
        Me.txtJournal.WordWrap = False
        '
        'ctrlLancer
        '
        Me.ctrlLancer.agTextColor = System.Drawing.SystemColors.ControlText
        Me.ctrlLancer.agTexte = "&Lancer la réorganisation"
        Me.ctrlLancer.agTooltipText = ""
        Me.ctrlLancer.Location = New System.Drawing.Point(12, 290)
        Me.ctrlLancer.Name = "ctrlLancer"
        Me.ctrlLancer.Size = New System.Drawing.Size(200, 45)
        Me.ctrlLancer.TabIndex = 1
        '
        'CtrlExit1
        '
        Me.CtrlExit1.Location = New System.Drawing.Point(476, 291)
        Me.CtrlExit1.Name = "CtrlExit1"
        Me.CtrlExit1.Size = New System.Drawing.Size(56, 44)
        Me.CtrlExit1.TabIndex = 3
        '
        'frmReorganisationFichiers
        '
        Me.ClientSize = New System.Drawing.Size(544, 346)
        Me.Controls.Add(Me.lbl1)
        Me.Controls.Add(Me.txtJournal)
        Me.Controls.Add(Me.ctrlLancer)
        Me.Controls.Add(Me.CtrlExit1)
        Me.KeyPreview = True
        Me.Name = "frmReorganisationFichiers"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Réorganisation des fichiers"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents txtJournal As System.Windows.Forms.TextBox
    Friend WithEvents ctrlLancer As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents CtrlExit1 As Valreren.Skin1.ctrlExit
End Class
