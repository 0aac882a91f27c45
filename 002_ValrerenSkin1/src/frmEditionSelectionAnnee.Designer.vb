<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditionSelectionAnnee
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
        Me.cmbAnnee = New System.Windows.Forms.ComboBox()
        Me.CtrlPreviewPrint1 = New Valreren.Skin1.ctrlPreviewPrint()
        Me.CtrlExit1 = New Valreren.Skin1.ctrlExit()
        Me.MyPanel1 = New Valreren.Skin1.myPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.MnuPreviewPrint1 = New Valreren.Skin1.mnuPreviewPrint()
        Me.p1 = New Valreren.Skin1.myPanel()
        Me.rbCOND = New Valreren.Skin1.myRadioButton()
        Me.rbDET = New Valreren.Skin1.myRadioButton()
        Me.MyPanel1.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.p1.SuspendLayout()
        Me.SuspendLayout()
        '
        'HelpProvider1
        '
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipTitle = "Aide"
        '
        'cmbAnnee
        '
        Me.cmbAnnee.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAnnee.FormattingEnabled = True
        Me.ErrorProvider1.SetIconAlignment(Me.cmbAnnee, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cmbAnnee, 5)
        Me.cmbAnnee.Items.AddRange(New Object() {"2004", "2005", "2006"})
        Me.cmbAnnee.Location = New System.Drawing.Point(194, 28)
        Me.cmbAnnee.Name = "cmbAnnee"
        Me.cmbAnnee.Size = New System.Drawing.Size(56, 21)
        Me.cmbAnnee.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cmbAnnee, "Choisissez ici l'exercice à éditer")
        '
        'CtrlPreviewPrint1
        '
        Me.CtrlPreviewPrint1.agPreviewActif = True
        Me.CtrlPreviewPrint1.agPrintActif = True
        Me.CtrlPreviewPrint1.Location = New System.Drawing.Point(12, 199)
        Me.CtrlPreviewPrint1.Name = "CtrlPreviewPrint1"
        Me.CtrlPreviewPrint1.Size = New System.Drawing.Size(105, 46)
        Me.CtrlPreviewPrint1.TabIndex = 3
        '
        'CtrlExit1
        '
        Me.CtrlExit1.Location = New System.Drawing.Point(233, 201)
        Me.CtrlExit1.Name = "CtrlExit1"
        Me.CtrlExit1.Size = New System.Drawing.Size(56, 44)
        Me.CtrlExit1.TabIndex = 2
        '
        'MyPanel1
        '
        Me.MyPanel1.agBorderStyle3D = System.Windows.Forms.Border3DStyle.Raised
        Me.MyPanel1.agRoundCornerRadius = 0
        Me.MyPanel1.Controls.Add(Me.cmbAnnee)
        Me.MyPanel1.Controls.Add(Me.Label1)
        Me.MyPanel1.Location = New System.Drawing.Point(12, 41)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.Size = New System.Drawing.Size(277, 74)
        Me.MyPanel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(156, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Edition demandée pour l'année "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'MnuPreviewPrint1
        '
        Me.MnuPreviewPrint1.Name = "MnuPreviewPrint1"
        Me.MnuPreviewPrint1.Size = New System.Drawing.Size(207, 92)
        '
        'p1
        '
        Me.p1.agBorderStyle3D = System.Windows.Forms.Border3DStyle.Raised
        Me.p1.agRoundCornerRadius = 0
        Me.p1.Controls.Add(Me.rbCOND)
        Me.p1.Controls.Add(Me.rbDET)
        Me.p1.Location = New System.Drawing.Point(12, 130)
        Me.p1.Name = "p1"
        Me.p1.Size = New System.Drawing.Size(277, 58)
        Me.p1.TabIndex = 1
        '
        'rbCOND
        '
        Me.rbCOND.Location = New System.Drawing.Point(68, 31)
        Me.rbCOND.Name = "rbCOND"
        Me.rbCOND.Size = New System.Drawing.Size(140, 18)
        Me.rbCOND.TabIndex = 1
        Me.rbCOND.TabStop = True
        Me.rbCOND.Text = "Edition condensée"
        '
        'rbDET
        '
        Me.rbDET.Location = New System.Drawing.Point(68, 7)
        Me.rbDET.Name = "rbDET"
        Me.rbDET.Size = New System.Drawing.Size(140, 18)
        Me.rbDET.TabIndex = 0
        Me.rbDET.TabStop = True
        Me.rbDET.Text = "Edition détaillée"
        '
        'frmEditionSelectionAnnee
        '
        Me.ClientSize = New System.Drawing.Size(303, 256)
        Me.Controls.Add(Me.p1)
        Me.Controls.Add(Me.MyPanel1)
        Me.Controls.Add(Me.CtrlExit1)
        Me.Controls.Add(Me.CtrlPreviewPrint1)
        Me.HelpProvider1.SetHelpKeyword(Me, "Journaux des dépenses et des recettes")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.KeyPreview = True
        Me.Name = "frmEditionSelectionAnnee"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Controls.SetChildIndex(Me.CtrlPreviewPrint1, 0)
        Me.Controls.SetChildIndex(Me.CtrlExit1, 0)
        Me.Controls.SetChildIndex(Me.MyPanel1, 0)
        Me.Controls.SetChildIndex(Me.p1, 0)
        Me.MyPanel1.ResumeLayout(False)
        Me.MyPanel1.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CtrlPreviewPrint1 As ctrlPreviewPrint
    Friend WithEvents CtrlExit1 As ctrlExit
    Friend WithEvents MyPanel1 As myPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents MnuPreviewPrint1 As mnuPreviewPrint
    Friend WithEvents p1 As myPanel
    Friend WithEvents rbCOND As myRadioButton
    Friend WithEvents rbDET As myRadioButton
    Friend WithEvents cmbAnnee As System.Windows.Forms.ComboBox
End Class
