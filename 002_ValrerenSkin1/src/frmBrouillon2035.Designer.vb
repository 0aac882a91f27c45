<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBrouillon2035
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
        Me.CtrlPreviewPrint1 = New Valreren.Skin1.ctrlPreviewPrint()
        Me.CtrlExit1 = New Valreren.Skin1.ctrlExit()
        Me.MyPanel1 = New Valreren.Skin1.myPanel()
        Me.lblExercice = New System.Windows.Forms.Label()
        Me.cbCentimes = New Valreren.Skin1.myCheckBox()
        Me.MyPanel2 = New Valreren.Skin1.myPanel()
        Me.rbVAL = New Valreren.Skin1.myRadioButton()
        Me.rbBRO = New Valreren.Skin1.myRadioButton()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.MnuPreviewPrint1 = New Valreren.Skin1.mnuPreviewPrint()
        Me.MyPanel1.SuspendLayout()
        Me.MyPanel2.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblExercice
        '
        Me.lblExercice.AutoSize = True
        Me.lblExercice.Location = New System.Drawing.Point(16, 14)
        Me.lblExercice.Name = "lblExercice"
        Me.lblExercice.TabIndex = 0
        Me.lblExercice.Text = "Exercice"
        '
        'cbCentimes
        '
        Me.cbCentimes.Location = New System.Drawing.Point(16, 42)
        Me.cbCentimes.Name = "cbCentimes"
        Me.cbCentimes.Size = New System.Drawing.Size(260, 18)
        Me.cbCentimes.TabIndex = 1
        Me.cbCentimes.Text = "Montants avec centimes"
        '
        'rbVAL
        '
        Me.rbVAL.Location = New System.Drawing.Point(16, 10)
        Me.rbVAL.Name = "rbVAL"
        Me.rbVAL.Size = New System.Drawing.Size(260, 18)
        Me.rbVAL.TabIndex = 0
        Me.rbVAL.Text = "Ecritures validées uniquement"
        '
        'rbBRO
        '
        Me.rbBRO.Location = New System.Drawing.Point(16, 34)
        Me.rbBRO.Name = "rbBRO"
        Me.rbBRO.Size = New System.Drawing.Size(260, 18)
        Me.rbBRO.TabIndex = 1
        Me.rbBRO.Text = "Ecritures validées et brouillard"
        Me.rbBRO.Checked = True
        Me.rbBRO.TabStop = True
        '
        'MyPanel1
        '
        Me.MyPanel1.agBorderStyle3D = System.Windows.Forms.Border3DStyle.Raised
        Me.MyPanel1.agRoundCornerRadius = 0
        Me.MyPanel1.Controls.Add(Me.cbCentimes)
        Me.MyPanel1.Controls.Add(Me.lblExercice)
        Me.MyPanel1.Location = New System.Drawing.Point(12, 41)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.Size = New System.Drawing.Size(300, 74)
        Me.MyPanel1.TabIndex = 0
        '
        'MyPanel2
        '
        Me.MyPanel2.agBorderStyle3D = System.Windows.Forms.Border3DStyle.Raised
        Me.MyPanel2.agRoundCornerRadius = 0
        Me.MyPanel2.Controls.Add(Me.rbBRO)
        Me.MyPanel2.Controls.Add(Me.rbVAL)
        Me.MyPanel2.Location = New System.Drawing.Point(12, 125)
        Me.MyPanel2.Name = "MyPanel2"
        Me.MyPanel2.Size = New System.Drawing.Size(300, 60)
        Me.MyPanel2.TabIndex = 1
        '
        'CtrlPreviewPrint1
        '
        Me.CtrlPreviewPrint1.agPreviewActif = True
        Me.CtrlPreviewPrint1.agPrintActif = True
        Me.CtrlPreviewPrint1.Location = New System.Drawing.Point(12, 195)
        Me.CtrlPreviewPrint1.Name = "CtrlPreviewPrint1"
        Me.CtrlPreviewPrint1.Size = New System.Drawing.Size(105, 46)
        Me.CtrlPreviewPrint1.TabIndex = 2
        '
        'CtrlExit1
        '
        Me.CtrlExit1.Location = New System.Drawing.Point(256, 197)
        Me.CtrlExit1.Name = "CtrlExit1"
        Me.CtrlExit1.Size = New System.Drawing.Size(56, 44)
        Me.CtrlExit1.TabIndex = 3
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
        'frmBrouillon2035
        '
        Me.ClientSize = New System.Drawing.Size(324, 252)
        Me.Controls.Add(Me.MyPanel2)
        Me.Controls.Add(Me.MyPanel1)
        Me.Controls.Add(Me.CtrlExit1)
        Me.Controls.Add(Me.CtrlPreviewPrint1)
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.KeyPreview = True
        Me.Name = "frmBrouillon2035"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Controls.SetChildIndex(Me.CtrlPreviewPrint1, 0)
        Me.Controls.SetChildIndex(Me.CtrlExit1, 0)
        Me.Controls.SetChildIndex(Me.MyPanel1, 0)
        Me.Controls.SetChildIndex(Me.MyPanel2, 0)
        Me.MyPanel1.ResumeLayout(False)
        Me.MyPanel1.PerformLayout()
        Me.MyPanel2.ResumeLayout(False)
        Me.MyPanel2.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CtrlPreviewPrint1 As ctrlPreviewPrint
    Friend WithEvents CtrlExit1 As ctrlExit
    Friend WithEvents MyPanel1 As myPanel
    Friend WithEvents lblExercice As System.Windows.Forms.Label
    Friend WithEvents cbCentimes As myCheckBox
    Friend WithEvents MyPanel2 As myPanel
    Friend WithEvents rbVAL As myRadioButton
    Friend WithEvents rbBRO As myRadioButton
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents MnuPreviewPrint1 As mnuPreviewPrint
End Class
