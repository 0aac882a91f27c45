<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTableauxOG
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
        Me.components = New System.ComponentModel.Container
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cAnnee = New Valreren.Skin1.ctrlAnnee
        Me.cpp31 = New Valreren.Skin1.ctrlPreviewPrint
        Me.CtrlExit1 = New Valreren.Skin1.ctrlExit
        Me.MyPanel1 = New Valreren.Skin1.myPanel
        Me.MyPanel3 = New Valreren.Skin1.myPanel
        Me.bro_ecr3 = New Valreren.Skin1.myRadioButton
        Me.bro_ecr2 = New Valreren.Skin1.myRadioButton
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.pnl31 = New Valreren.Skin1.myPanel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.pnl24 = New Valreren.Skin1.myPanel
        Me.Label4 = New System.Windows.Forms.Label
        Me.cpp24 = New Valreren.Skin1.ctrlPreviewPrint
        Me.pnl27 = New Valreren.Skin1.myPanel
        Me.Label6 = New System.Windows.Forms.Label
        Me.cpp27 = New Valreren.Skin1.ctrlPreviewPrint
        Me.CtrlParam = New Valreren.Skin1.ctrlBoutonEncadre
        Me.pnlbal = New Valreren.Skin1.myPanel
        Me.Label5 = New System.Windows.Forms.Label
        Me.cppbal = New Valreren.Skin1.ctrlPreviewPrint
        Me.CtrlExportEDI = New Valreren.Skin1.ctrlBoutonEncadre
        Me.MyPanel1.SuspendLayout()
        Me.MyPanel3.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl31.SuspendLayout()
        Me.pnl24.SuspendLayout()
        Me.pnl27.SuspendLayout()
        Me.pnlbal.SuspendLayout()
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
        Me.cAnnee.Location = New System.Drawing.Point(36, 15)
        Me.cAnnee.Name = "cAnnee"
        Me.cAnnee.Size = New System.Drawing.Size(116, 24)
        Me.cAnnee.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cAnnee, "Choisissez ici l'exercice comptable")
        '
        'cpp31
        '
        Me.cpp31.agPreviewActif = True
        Me.cpp31.agPrintActif = True
        Me.cpp31.Location = New System.Drawing.Point(467, 7)
        Me.cpp31.Name = "cpp31"
        Me.cpp31.Size = New System.Drawing.Size(105, 46)
        Me.cpp31.TabIndex = 0
        '
        'CtrlExit1
        '
        Me.CtrlExit1.Location = New System.Drawing.Point(539, 383)
        Me.CtrlExit1.Name = "CtrlExit1"
        Me.CtrlExit1.Size = New System.Drawing.Size(56, 44)
        Me.CtrlExit1.TabIndex = 7
        '
        'MyPanel1
        '
        Me.MyPanel1.agBorderStyle3D = System.Windows.Forms.Border3DStyle.Raised
        Me.MyPanel1.agRoundCornerRadius = 0
        Me.MyPanel1.Controls.Add(Me.cAnnee)
        Me.MyPanel1.Location = New System.Drawing.Point(12, 41)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.Size = New System.Drawing.Size(197, 54)
        Me.MyPanel1.TabIndex = 0
        '
        'MyPanel3
        '
        Me.MyPanel3.agBorderStyle3D = System.Windows.Forms.Border3DStyle.Raised
        Me.MyPanel3.agRoundCornerRadius = 0
        Me.MyPanel3.Controls.Add(Me.bro_ecr3)
        Me.MyPanel3.Controls.Add(Me.bro_ecr2)
        Me.MyPanel3.Location = New System.Drawing.Point(232, 41)
        Me.MyPanel3.Name = "MyPanel3"
        Me.MyPanel3.Size = New System.Drawing.Size(364, 54)
        Me.MyPanel3.TabIndex = 1
        '
        'bro_ecr3
        '
        Me.bro_ecr3.Location = New System.Drawing.Point(58, 30)
        Me.bro_ecr3.Name = "bro_ecr3"
        Me.bro_ecr3.Size = New System.Drawing.Size(182, 18)
        Me.bro_ecr3.TabIndex = 1
        Me.bro_ecr3.TabStop = True
        Me.bro_ecr3.Text = "Ecritures validées uniquement"
        '
        'bro_ecr2
        '
        Me.bro_ecr2.Location = New System.Drawing.Point(58, 7)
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
        'pnl31
        '
        Me.pnl31.agBorderStyle3D = System.Windows.Forms.Border3DStyle.Raised
        Me.pnl31.agRoundCornerRadius = 0
        Me.pnl31.Controls.Add(Me.Label2)
        Me.pnl31.Controls.Add(Me.Label1)
        Me.pnl31.Controls.Add(Me.cpp31)
        Me.pnl31.Location = New System.Drawing.Point(12, 249)
        Me.pnl31.Name = "pnl31"
        Me.pnl31.Size = New System.Drawing.Size(584, 62)
        Me.pnl31.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(57, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(376, 28)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Extrait de la documentation de base de l'administration 5J212" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Reconstitution de la déclaratio" & _
            "n n° 2035 au vu de la trésorerie." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(12, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(366, 15)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "OGBNC04.  Tableau de passage (TCR) prévu par l'administration"
        '
        'pnl24
        '
        Me.pnl24.agBorderStyle3D = System.Windows.Forms.Border3DStyle.Raised
        Me.pnl24.agRoundCornerRadius = 0
        Me.pnl24.Controls.Add(Me.Label4)
        Me.pnl24.Controls.Add(Me.cpp24)
        Me.pnl24.Location = New System.Drawing.Point(12, 181)
        Me.pnl24.Name = "pnl24"
        Me.pnl24.Size = New System.Drawing.Size(584, 62)
        Me.pnl24.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(12, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(260, 15)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "OGBNC03.  Réintégrations et charges mixtes"
        '
        'cpp24
        '
        Me.cpp24.agPreviewActif = True
        Me.cpp24.agPrintActif = True
        Me.cpp24.Location = New System.Drawing.Point(467, 7)
        Me.cpp24.Name = "cpp24"
        Me.cpp24.Size = New System.Drawing.Size(105, 46)
        Me.cpp24.TabIndex = 0
        '
        'pnl27
        '
        Me.pnl27.agBorderStyle3D = System.Windows.Forms.Border3DStyle.Raised
        Me.pnl27.agRoundCornerRadius = 0
        Me.pnl27.Controls.Add(Me.Label6)
        Me.pnl27.Controls.Add(Me.cpp27)
        Me.pnl27.Location = New System.Drawing.Point(12, 113)
        Me.pnl27.Name = "pnl27"
        Me.pnl27.Size = New System.Drawing.Size(584, 62)
        Me.pnl27.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(12, 23)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(194, 15)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "OGBNC02. Détail divers à déduire"
        '
        'cpp27
        '
        Me.cpp27.agPreviewActif = True
        Me.cpp27.agPrintActif = True
        Me.cpp27.Location = New System.Drawing.Point(467, 7)
        Me.cpp27.Name = "cpp27"
        Me.cpp27.Size = New System.Drawing.Size(105, 46)
        Me.cpp27.TabIndex = 0
        '
        'CtrlParam
        '
        Me.CtrlParam.agTextColor = System.Drawing.SystemColors.ControlText
        Me.CtrlParam.agTexte = "&Paramètrage des tableaux OG"
        Me.CtrlParam.agTooltipText = "Permet d'accéder aux données de paramètrage des tableaux OG"
        Me.CtrlParam.Location = New System.Drawing.Point(12, 383)
        Me.CtrlParam.Name = "CtrlParam"
        Me.CtrlParam.Size = New System.Drawing.Size(200, 45)
        Me.CtrlParam.TabIndex = 5
        '
        'pnlbal
        '
        Me.pnlbal.agBorderStyle3D = System.Windows.Forms.Border3DStyle.Raised
        Me.pnlbal.agRoundCornerRadius = 0
        Me.pnlbal.Controls.Add(Me.Label5)
        Me.pnlbal.Controls.Add(Me.cppbal)
        Me.pnlbal.Location = New System.Drawing.Point(12, 317)
        Me.pnlbal.Name = "pnlbal"
        Me.pnlbal.Size = New System.Drawing.Size(584, 62)
        Me.pnlbal.TabIndex = 1002
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(12, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(176, 15)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Balance de clôture d'exercice"
        '
        'cppbal
        '
        Me.cppbal.agPreviewActif = True
        Me.cppbal.agPrintActif = True
        Me.cppbal.Location = New System.Drawing.Point(467, 7)
        Me.cppbal.Name = "cppbal"
        Me.cppbal.Size = New System.Drawing.Size(105, 46)
        Me.cppbal.TabIndex = 0
        '
        'CtrlExportEDI
        '
        Me.CtrlExportEDI.agTextColor = System.Drawing.SystemColors.ControlText
        Me.CtrlExportEDI.agTexte = "&Exporter pour le module EDI-TDFC"
        Me.CtrlExportEDI.agTooltipText = "Permet d'exporter toutes les données qui seront nécessaires au module EDI-TDFC d'" & _
            "Valreren"
        Me.CtrlExportEDI.Location = New System.Drawing.Point(232, 382)
        Me.CtrlExportEDI.Name = "CtrlExportEDI"
        Me.CtrlExportEDI.Size = New System.Drawing.Size(213, 45)
        Me.CtrlExportEDI.TabIndex = 6
        '
        'frmTableauxOG
        '
        Me.ClientSize = New System.Drawing.Size(607, 435)
        Me.Controls.Add(Me.CtrlExportEDI)
        Me.Controls.Add(Me.pnlbal)
        Me.Controls.Add(Me.pnl24)
        Me.Controls.Add(Me.CtrlParam)
        Me.Controls.Add(Me.pnl27)
        Me.Controls.Add(Me.MyPanel3)
        Me.Controls.Add(Me.MyPanel1)
        Me.Controls.Add(Me.pnl31)
        Me.Controls.Add(Me.CtrlExit1)
        Me.HelpProvider1.SetHelpKeyword(Me, "Déclaration fiscale 2035")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.KeyPreview = True
        Me.Name = "frmTableauxOG"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Controls.SetChildIndex(Me.CtrlExit1, 0)
        Me.Controls.SetChildIndex(Me.pnl31, 0)
        Me.Controls.SetChildIndex(Me.MyPanel1, 0)
        Me.Controls.SetChildIndex(Me.MyPanel3, 0)
        Me.Controls.SetChildIndex(Me.pnl27, 0)
        Me.Controls.SetChildIndex(Me.CtrlParam, 0)
        Me.Controls.SetChildIndex(Me.pnl24, 0)
        Me.Controls.SetChildIndex(Me.pnlbal, 0)
        Me.Controls.SetChildIndex(Me.CtrlExportEDI, 0)
        Me.MyPanel1.ResumeLayout(False)
        Me.MyPanel3.ResumeLayout(False)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl31.ResumeLayout(False)
        Me.pnl31.PerformLayout()
        Me.pnl24.ResumeLayout(False)
        Me.pnl24.PerformLayout()
        Me.pnl27.ResumeLayout(False)
        Me.pnl27.PerformLayout()
        Me.pnlbal.ResumeLayout(False)
        Me.pnlbal.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cpp31 As Valreren.Skin1.ctrlPreviewPrint
    Friend WithEvents CtrlExit1 As Valreren.Skin1.ctrlExit
    Friend WithEvents MyPanel1 As Valreren.Skin1.myPanel
    Friend WithEvents MyPanel3 As Valreren.Skin1.myPanel
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents bro_ecr3 As Valreren.Skin1.myRadioButton
    Friend WithEvents bro_ecr2 As Valreren.Skin1.myRadioButton
    Friend WithEvents cAnnee As Valreren.Skin1.ctrlAnnee
    Friend WithEvents pnl31 As Valreren.Skin1.myPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pnl27 As Valreren.Skin1.myPanel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cpp27 As Valreren.Skin1.ctrlPreviewPrint
    Friend WithEvents pnl24 As Valreren.Skin1.myPanel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cpp24 As Valreren.Skin1.ctrlPreviewPrint
    Friend WithEvents CtrlParam As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents pnlbal As Valreren.Skin1.myPanel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cppbal As Valreren.Skin1.ctrlPreviewPrint
    Friend WithEvents CtrlExportEDI As Valreren.Skin1.ctrlBoutonEncadre
End Class
