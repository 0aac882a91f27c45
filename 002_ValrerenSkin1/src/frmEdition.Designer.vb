<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEdition
    Inherits Valreren.Skin1.modTooltipAide

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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
        Me.CtrlExit1 = New Valreren.Skin1.ctrlExit()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CtrlDeuxBoutons1 = New Valreren.Skin1.ctrlDeuxBoutons()
        Me.MyPanel1 = New Valreren.Skin1.myPanel()
        Me.MyPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CtrlExit1
        '
        Me.CtrlExit1.Location = New System.Drawing.Point(288, 126)
        Me.CtrlExit1.Name = "CtrlExit1"
        Me.CtrlExit1.Size = New System.Drawing.Size(56, 44)
        Me.CtrlExit1.TabIndex = 0
        '
        'CtrlDeuxBoutons1
        '
        Me.CtrlDeuxBoutons1.agBouton1Actif = True
        Me.CtrlDeuxBoutons1.agBouton2Actif = True
        Me.CtrlDeuxBoutons1.agDistanceBoutons = 8
        Me.CtrlDeuxBoutons1.agLargeurBouton1 = 120
        Me.CtrlDeuxBoutons1.agLargeurBouton2 = 120
        Me.CtrlDeuxBoutons1.agTexteBouton1 = "&Prévisualiser"
        Me.CtrlDeuxBoutons1.agTexteBouton2 = "&Imprimer"
        Me.CtrlDeuxBoutons1.agTexteEncadrement = ""
        Me.CtrlDeuxBoutons1.agTooltipBouton1 = "Cliquez sur ce bouton pour afficher une prévisualisation de l'édition"
        Me.CtrlDeuxBoutons1.agTooltipBouton2 = "Cliquez sur ce bouton pour commencer l'impression"
        Me.CtrlDeuxBoutons1.Location = New System.Drawing.Point(33, 16)
        Me.CtrlDeuxBoutons1.Name = "CtrlDeuxBoutons1"
        Me.CtrlDeuxBoutons1.Size = New System.Drawing.Size(267, 44)
        Me.CtrlDeuxBoutons1.TabIndex = 0
        '
        'MyPanel1
        '
        Me.MyPanel1.agBorderStyle3D = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.MyPanel1.agRoundCornerRadius = 0
        Me.MyPanel1.Controls.Add(Me.CtrlDeuxBoutons1)
        Me.MyPanel1.Location = New System.Drawing.Point(12, 38)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.Size = New System.Drawing.Size(332, 82)
        Me.MyPanel1.TabIndex = 1
        '
        'frmEdition
        '
        Me.ClientSize = New System.Drawing.Size(355, 178)
        Me.Controls.Add(Me.MyPanel1)
        Me.Controls.Add(Me.CtrlExit1)
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.KeyPreview = True
        Me.Name = "frmEdition"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edition"
        Me.Controls.SetChildIndex(Me.CtrlExit1, 0)
        Me.Controls.SetChildIndex(Me.MyPanel1, 0)
        Me.MyPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CtrlExit1 As Valreren.Skin1.ctrlExit
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CtrlDeuxBoutons1 As Valreren.Skin1.ctrlDeuxBoutons
    Friend WithEvents MyPanel1 As Valreren.Skin1.myPanel
End Class
