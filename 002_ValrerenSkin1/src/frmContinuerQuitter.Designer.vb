<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContinuerQuitter
    Inherits modTooltipAide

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
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.CtrlDeuxBoutons1 = New Valreren.Skin1.ctrlDeuxBoutons()
        Me.SuspendLayout()
        '
        'lblMessage
        '
        Me.lblMessage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMessage.Location = New System.Drawing.Point(12, 41)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(456, 75)
        Me.lblMessage.TabIndex = 1
        '
        'CtrlDeuxBoutons1
        '
        Me.CtrlDeuxBoutons1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CtrlDeuxBoutons1.agLargeurBouton1 = 120
        Me.CtrlDeuxBoutons1.agLargeurBouton2 = 120
        Me.CtrlDeuxBoutons1.agTexteBouton1 = "&Continuer"
        Me.CtrlDeuxBoutons1.agTexteBouton2 = "&Quitter"
        Me.CtrlDeuxBoutons1.Location = New System.Drawing.Point(12, 124)
        Me.CtrlDeuxBoutons1.Name = "CtrlDeuxBoutons1"
        Me.CtrlDeuxBoutons1.Size = New System.Drawing.Size(267, 44)
        Me.CtrlDeuxBoutons1.TabIndex = 0
        '
        'frmContinuerQuitter
        '
        Me.ClientSize = New System.Drawing.Size(480, 172)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.CtrlDeuxBoutons1)
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.KeyPreview = True
        Me.Name = "frmContinuerQuitter"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Controls.SetChildIndex(Me.CtrlDeuxBoutons1, 0)
        Me.Controls.SetChildIndex(Me.lblMessage, 0)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents CtrlDeuxBoutons1 As ctrlDeuxBoutons
End Class
