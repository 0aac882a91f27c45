<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBalanceDeTresorerie
    Inherits Valreren.Skin1.modTooltipAide

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cAnnee = New Valreren.Skin1.ctrlAnnee()
        Me.CtrlPreviewPrint1 = New Valreren.Skin1.ctrlPreviewPrint()
        Me.CtrlExit1 = New Valreren.Skin1.ctrlExit()
        Me.MyPanel1 = New Valreren.Skin1.myPanel()
        Me.MyPanel3 = New Valreren.Skin1.myPanel()
        Me.bro_ecr3 = New Valreren.Skin1.myRadioButton()
        Me.bro_ecr2 = New Valreren.Skin1.myRadioButton()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.MyPanel2 = New Valreren.Skin1.myPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MyPanel4 = New Valreren.Skin1.myPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CtrlPreviewPrint2 = New Valreren.Skin1.ctrlPreviewPrint()
        Me.MyPanel5 = New Valreren.Skin1.myPanel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CtrlPreviewPrint3 = New Valreren.Skin1.ctrlPreviewPrint()
        Me.MyPanel1.SuspendLayout()
        Me.MyPanel3.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MyPanel2.SuspendLayout()
        Me.MyPanel4.SuspendLayout()
        Me.MyPanel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipTitle = "Aide"
        '
        'cAnnee
        '
        Me.cAnnee.agMode = Valreren.Skin1.ctrlAnnee.eMODE.ModeExerciceEnCoursAnneeEnCours
        Me.cAnnee.agValue = "2007"
        Me.cAnnee.Location = New System.Drawing.Point(24, 12)
        Me.cAnnee.Name = "cAnnee"
        Me.cAnnee.Size = New System.Drawing.Size(116, 24)
        Me.cAnnee.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cAnnee, "Choisissez ici l'exercice comptable")
        '
        'CtrlPreviewPrint1
        '
        Me.CtrlPreviewPrint1.agPreviewActif = True
        Me.CtrlPreviewPrint1.agPrintActif = True
        Me.CtrlPreviewPrint1.Location = New System.Drawing.Point(406, 3)
        Me.CtrlPreviewPrint1.Name = "CtrlPreviewPrint1"
        Me.CtrlPreviewPrint1.Size = New System.Drawing.Size(105, 46)
        Me.CtrlPreviewPrint1.TabIndex = 0
        '
        'CtrlExit1
        '
        Me.CtrlExit1.Location = New System.Drawing.Point(479, 297)
        Me.CtrlExit1.Name = "CtrlExit1"
        Me.CtrlExit1.Size = New System.Drawing.Size(56, 44)
        Me.CtrlExit1.TabIndex = 5
        '
        'MyPanel1
        '
        Me.MyPanel1.agBorderStyle3D = System.Windows.Forms.Border3DStyle.Raised
        Me.MyPanel1.agRoundCornerRadius = 0
        Me.MyPanel1.Controls.Add(Me.cAnnee)
        Me.MyPanel1.Location = New System.Drawing.Point(12, 41)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.Size = New System.Drawing.Size(170, 54)
        Me.MyPanel1.TabIndex = 0
        '
        'MyPanel3
        '
        Me.MyPanel3.agBorderStyle3D = System.Windows.Forms.Border3DStyle.Raised
        Me.MyPanel3.agRoundCornerRadius = 0
        Me.MyPanel3.Controls.Add(Me.bro_ecr3)
        Me.MyPanel3.Controls.Add(Me.bro_ecr2)
        Me.MyPanel3.Location = New System.Drawing.Point(196, 41)
        Me.MyPanel3.Name = "MyPanel3"
        Me.MyPanel3.Size = New System.Drawing.Size(339, 54)
        Me.MyPanel3.TabIndex = 1
        '
        'bro_ecr3
        '
        Me.bro_ecr3.Location = New System.Drawing.Point(16, 29)
        Me.bro_ecr3.Name = "bro_ecr3"
        Me.bro_ecr3.Size = New System.Drawing.Size(182, 18)
        Me.bro_ecr3.TabIndex = 1
        Me.bro_ecr3.TabStop = True
        Me.bro_ecr3.Text = "Ecritures validées uniquement"
        '
        'bro_ecr2
        '
        Me.bro_ecr2.Location = New System.Drawing.Point(16, 6)
        Me.bro_ecr2.Name = "bro_ecr2"
        Me.bro_ecr2.Size = New System.Drawing.Size(267, 18)
        Me.bro_ecr2.TabIndex = 0
        Me.bro_ecr2.TabStop = True
        Me.bro_ecr2.Text = "Simulation incluant les écritures du brouillard"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'MyPanel2
        '
        Me.MyPanel2.agBorderStyle3D = System.Windows.Forms.Border3DStyle.Raised
        Me.MyPanel2.agRoundCornerRadius = 0
        Me.MyPanel2.Controls.Add(Me.Label1)
        Me.MyPanel2.Controls.Add(Me.CtrlPreviewPrint1)
        Me.MyPanel2.Location = New System.Drawing.Point(12, 113)
        Me.MyPanel2.Name = "MyPanel2"
        Me.MyPanel2.Size = New System.Drawing.Size(523, 55)
        Me.MyPanel2.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label1.Location = New System.Drawing.Point(23, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(228, 15)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "1.   Etat des soldes de caisse et banques"
        '
        'MyPanel4
        '
        Me.MyPanel4.agBorderStyle3D = System.Windows.Forms.Border3DStyle.Raised
        Me.MyPanel4.agRoundCornerRadius = 0
        Me.MyPanel4.Controls.Add(Me.Label2)
        Me.MyPanel4.Controls.Add(Me.CtrlPreviewPrint2)
        Me.MyPanel4.Location = New System.Drawing.Point(13, 175)
        Me.MyPanel4.Name = "MyPanel4"
        Me.MyPanel4.Size = New System.Drawing.Size(523, 55)
        Me.MyPanel4.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label2.Location = New System.Drawing.Point(23, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(143, 15)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "2.   Balance de trésorerie"
        '
        'CtrlPreviewPrint2
        '
        Me.CtrlPreviewPrint2.agPreviewActif = True
        Me.CtrlPreviewPrint2.agPrintActif = True
        Me.CtrlPreviewPrint2.Location = New System.Drawing.Point(406, 3)
        Me.CtrlPreviewPrint2.Name = "CtrlPreviewPrint2"
        Me.CtrlPreviewPrint2.Size = New System.Drawing.Size(105, 46)
        Me.CtrlPreviewPrint2.TabIndex = 1
        '
        'MyPanel5
        '
        Me.MyPanel5.agBorderStyle3D = System.Windows.Forms.Border3DStyle.Raised
        Me.MyPanel5.agRoundCornerRadius = 0
        Me.MyPanel5.Controls.Add(Me.Label4)
        Me.MyPanel5.Controls.Add(Me.Label3)
        Me.MyPanel5.Controls.Add(Me.CtrlPreviewPrint3)
        Me.MyPanel5.Location = New System.Drawing.Point(12, 236)
        Me.MyPanel5.Name = "MyPanel5"
        Me.MyPanel5.Size = New System.Drawing.Size(523, 55)
        Me.MyPanel5.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label4.Location = New System.Drawing.Point(43, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(293, 15)
        Me.Label4.TabIndex = 1006
        Me.Label4.Text = "balance de trésorerie et des écritures sans paiement"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label3.Location = New System.Drawing.Point(24, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(330, 15)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "3.   Reconstitution du résultat fiscal de la 2035 à partir de la "
        '
        'CtrlPreviewPrint3
        '
        Me.CtrlPreviewPrint3.agPreviewActif = True
        Me.CtrlPreviewPrint3.agPrintActif = True
        Me.CtrlPreviewPrint3.Location = New System.Drawing.Point(406, 3)
        Me.CtrlPreviewPrint3.Name = "CtrlPreviewPrint3"
        Me.CtrlPreviewPrint3.Size = New System.Drawing.Size(105, 46)
        Me.CtrlPreviewPrint3.TabIndex = 0
        '
        'frmBalanceDeTresorerie
        '
        Me.ClientSize = New System.Drawing.Size(548, 350)
        Me.Controls.Add(Me.MyPanel3)
        Me.Controls.Add(Me.MyPanel1)
        Me.Controls.Add(Me.MyPanel5)
        Me.Controls.Add(Me.MyPanel4)
        Me.Controls.Add(Me.MyPanel2)
        Me.Controls.Add(Me.CtrlExit1)
        Me.HelpProvider1.SetHelpKeyword(Me, "Balance de trésorerie")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.KeyPreview = True
        Me.Name = "frmBalanceDeTresorerie"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Controls.SetChildIndex(Me.CtrlExit1, 0)
        Me.Controls.SetChildIndex(Me.MyPanel2, 0)
        Me.Controls.SetChildIndex(Me.MyPanel4, 0)
        Me.Controls.SetChildIndex(Me.MyPanel5, 0)
        Me.Controls.SetChildIndex(Me.MyPanel1, 0)
        Me.Controls.SetChildIndex(Me.MyPanel3, 0)
        Me.MyPanel1.ResumeLayout(False)
        Me.MyPanel3.ResumeLayout(False)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MyPanel2.ResumeLayout(False)
        Me.MyPanel2.PerformLayout()
        Me.MyPanel4.ResumeLayout(False)
        Me.MyPanel4.PerformLayout()
        Me.MyPanel5.ResumeLayout(False)
        Me.MyPanel5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CtrlPreviewPrint1 As ctrlPreviewPrint
    Friend WithEvents CtrlExit1 As ctrlExit
    Friend WithEvents MyPanel1 As myPanel
    Friend WithEvents MyPanel3 As myPanel
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents bro_ecr3 As myRadioButton
    Friend WithEvents bro_ecr2 As myRadioButton
    Friend WithEvents cAnnee As ctrlAnnee
    Friend WithEvents MyPanel2 As myPanel
    Friend WithEvents Label1 As Label
    Friend WithEvents MyPanel5 As myPanel
    Friend WithEvents Label3 As Label
    Friend WithEvents CtrlPreviewPrint3 As ctrlPreviewPrint
    Friend WithEvents MyPanel4 As myPanel
    Friend WithEvents Label2 As Label
    Friend WithEvents CtrlPreviewPrint2 As ctrlPreviewPrint
    Friend WithEvents Label4 As Label
End Class
