Imports Valreren.Kernel.OutilsEcran

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJournalEcrituresParComptesNomenclature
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
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.cCPT1 = New Valreren.Skin1.ctrlListe()
        Me.cCPT2 = New Valreren.Skin1.ctrlListe()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.DateFin = New Valreren.Skin1.ctrlDate()
        Me.DateDeb = New Valreren.Skin1.ctrlDate()
        Me.MyPanel2 = New Valreren.Skin1.myPanel()
        Me.cbGRAP = New Valreren.Skin1.myCheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pnt1 = New Valreren.Skin1.myRadioButton()
        Me.cumuls2 = New Valreren.Skin1.myRadioButton()
        Me.cumuls1 = New Valreren.Skin1.myRadioButton()
        Me.pnt3 = New Valreren.Skin1.myRadioButton()
        Me.CtrlPreviewPrint1 = New Valreren.Skin1.ctrlPreviewPrint()
        Me.CtrlExit1 = New Valreren.Skin1.ctrlExit()
        Me.MyPanel1 = New Valreren.Skin1.myPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MyPanel3 = New Valreren.Skin1.myPanel()
        Me.bro_ecr3 = New Valreren.Skin1.myRadioButton()
        Me.bro_ecr2 = New Valreren.Skin1.myRadioButton()
        Me.bro_ecr1 = New Valreren.Skin1.myRadioButton()
        Me.MyPanel4 = New Valreren.Skin1.myPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cond = New Valreren.Skin1.myRadioButton()
        Me.det = New Valreren.Skin1.myRadioButton()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.MnuPreviewPrint1 = New Valreren.Skin1.mnuPreviewPrint()
        Me.MyPanel2.SuspendLayout()
        Me.MyPanel1.SuspendLayout()
        Me.MyPanel3.SuspendLayout()
        Me.MyPanel4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cCPT1
        '
        Me.cCPT1.agAutoriserGRAP = False
        Me.cCPT1.agAvecLibelle = True
        Me.cCPT1.agLargeurSaisie = 68
        Me.cCPT1.agLibelle = ""
        Me.cCPT1.agMode = Valreren.Skin1.ctrlListe.eMode.CompteNomenclature
        Me.cCPT1.agObligatoire = True
        Me.cCPT1.agPasDeBouton = False
        Me.cCPT1.agRepositionnementListe = True
        Me.cCPT1.agSelection = ""
        Me.cCPT1.agValue = ""
        Me.cCPT1.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.cCPT1, "x")
        Me.HelpProvider1.SetHelpKeyword(Me.cCPT1, "Numéro de compte nomenclature")
        Me.HelpProvider1.SetHelpNavigator(Me.cCPT1, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.ErrorProvider1.SetIconAlignment(Me.cCPT1, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cCPT1, 5)
        Me.cCPT1.Location = New System.Drawing.Point(96, 38)
        Me.cCPT1.Name = "cCPT1"
        Me.HelpProvider1.SetShowHelp(Me.cCPT1, True)
        Me.cCPT1.Size = New System.Drawing.Size(283, 22)
        Me.cCPT1.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.cCPT1, "Table des comptes : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône li" &
        "ste")
        '
        'cCPT2
        '
        Me.cCPT2.agAutoriserGRAP = False
        Me.cCPT2.agAvecLibelle = True
        Me.cCPT2.agLargeurSaisie = 68
        Me.cCPT2.agLibelle = ""
        Me.cCPT2.agMode = Valreren.Skin1.ctrlListe.eMode.CompteNomenclature
        Me.cCPT2.agObligatoire = True
        Me.cCPT2.agPasDeBouton = False
        Me.cCPT2.agRepositionnementListe = True
        Me.cCPT2.agSelection = ""
        Me.cCPT2.agValue = ""
        Me.cCPT2.agXlibelle = 110
        Me.ErrorProvider1.SetError(Me.cCPT2, "x")
        Me.HelpProvider1.SetHelpKeyword(Me.cCPT2, "Numéro de compte nomenclature")
        Me.HelpProvider1.SetHelpNavigator(Me.cCPT2, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.ErrorProvider1.SetIconAlignment(Me.cCPT2, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cCPT2, 5)
        Me.cCPT2.Location = New System.Drawing.Point(96, 69)
        Me.cCPT2.Name = "cCPT2"
        Me.HelpProvider1.SetShowHelp(Me.cCPT2, True)
        Me.cCPT2.Size = New System.Drawing.Size(283, 22)
        Me.cCPT2.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.cCPT2, "Table des comptes : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône li" &
        "ste")
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipTitle = "Aide"
        '
        'DateFin
        '
        Me.DateFin.agDateValue = New Date(2006, 1, 31, 9, 51, 30, 812)
        Me.DateFin.agLibelle = ""
        Me.DateFin.agMode = Valreren.Skin1.ctrlDate.eMode.ModeToutesAnnees
        Me.DateFin.agModeLibelle = Valreren.Skin1.ctrlDate.eModeLibelle.JourSemaine
        Me.DateFin.agObligatoire = True
        Me.DateFin.agTextValue = "31/01/2006"
        Me.DateFin.agXlibelle = 103
        Me.ErrorProvider1.SetError(Me.DateFin, "xx")
        Me.ErrorProvider1.SetIconAlignment(Me.DateFin, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider1.SetIconPadding(Me.DateFin, 5)
        Me.DateFin.Location = New System.Drawing.Point(96, 41)
        Me.DateFin.Name = "DateFin"
        Me.DateFin.Size = New System.Drawing.Size(215, 21)
        Me.DateFin.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.DateFin, "Entrez ici la date de fin de l'édition")
        '
        'DateDeb
        '
        Me.DateDeb.agDateValue = New Date(2006, 1, 31, 9, 49, 52, 250)
        Me.DateDeb.agLibelle = ""
        Me.DateDeb.agMode = Valreren.Skin1.ctrlDate.eMode.ModeToutesAnnees
        Me.DateDeb.agModeLibelle = Valreren.Skin1.ctrlDate.eModeLibelle.JourSemaine
        Me.DateDeb.agObligatoire = True
        Me.DateDeb.agTextValue = "31/01/2006"
        Me.DateDeb.agXlibelle = 103
        Me.ErrorProvider1.SetError(Me.DateDeb, "xx")
        Me.ErrorProvider1.SetIconAlignment(Me.DateDeb, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider1.SetIconPadding(Me.DateDeb, 5)
        Me.DateDeb.Location = New System.Drawing.Point(96, 13)
        Me.DateDeb.Name = "DateDeb"
        Me.DateDeb.Size = New System.Drawing.Size(215, 22)
        Me.DateDeb.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.DateDeb, "Entrez ici la date de début de l'édition")
        '
        'MyPanel2
        '
        Me.MyPanel2.agBorderStyle3D = System.Windows.Forms.Border3DStyle.Raised
        Me.MyPanel2.agRoundCornerRadius = 0
        Me.MyPanel2.Controls.Add(Me.cbGRAP)
        Me.MyPanel2.Controls.Add(Me.cCPT2)
        Me.MyPanel2.Controls.Add(Me.cCPT1)
        Me.MyPanel2.Controls.Add(Me.Label4)
        Me.MyPanel2.Controls.Add(Me.Label3)
        Me.MyPanel2.Location = New System.Drawing.Point(12, 130)
        Me.MyPanel2.Name = "MyPanel2"
        Me.MyPanel2.Size = New System.Drawing.Size(382, 188)
        Me.MyPanel2.TabIndex = 1
        '
        'cbGRAP
        '
        Me.cbGRAP.AutoSize = True
        Me.cbGRAP.Location = New System.Drawing.Point(49, 127)
        Me.cbGRAP.Name = "cbGRAP"
        Me.cbGRAP.Size = New System.Drawing.Size(277, 17)
        Me.cbGRAP.TabIndex = 11
        Me.cbGRAP.Text = "Prendre en compte les grappes dans les tiers payants"
        Me.cbGRAP.UseVisualStyleBackColor = True
        Me.cbGRAP.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 69)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Au compte"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Du compte"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnt1
        '
        Me.pnt1.Enabled = False
        Me.pnt1.Location = New System.Drawing.Point(3, 3)
        Me.pnt1.Name = "pnt1"
        Me.pnt1.Size = New System.Drawing.Size(130, 18)
        Me.pnt1.TabIndex = 0
        Me.pnt1.TabStop = True
        Me.pnt1.Text = "Toutes les écritures"
        '
        'cumuls2
        '
        Me.cumuls2.Enabled = False
        Me.cumuls2.Location = New System.Drawing.Point(3, 23)
        Me.cumuls2.Name = "cumuls2"
        Me.cumuls2.Size = New System.Drawing.Size(179, 18)
        Me.cumuls2.TabIndex = 1
        Me.cumuls2.TabStop = True
        Me.cumuls2.Text = "Sans cumuls journaliers"
        '
        'cumuls1
        '
        Me.cumuls1.Enabled = False
        Me.cumuls1.Location = New System.Drawing.Point(3, 3)
        Me.cumuls1.Name = "cumuls1"
        Me.cumuls1.Size = New System.Drawing.Size(179, 18)
        Me.cumuls1.TabIndex = 0
        Me.cumuls1.TabStop = True
        Me.cumuls1.Text = "Avec cumuls journaliers"
        '
        'pnt3
        '
        Me.pnt3.Enabled = False
        Me.pnt3.Location = New System.Drawing.Point(3, 24)
        Me.pnt3.Name = "pnt3"
        Me.pnt3.Size = New System.Drawing.Size(179, 18)
        Me.pnt3.TabIndex = 1
        Me.pnt3.TabStop = True
        Me.pnt3.Text = "Uniquement avec part privée"
        '
        'CtrlPreviewPrint1
        '
        Me.CtrlPreviewPrint1.agPreviewActif = False
        Me.CtrlPreviewPrint1.agPrintActif = False
        Me.CtrlPreviewPrint1.Location = New System.Drawing.Point(12, 324)
        Me.CtrlPreviewPrint1.Name = "CtrlPreviewPrint1"
        Me.CtrlPreviewPrint1.Size = New System.Drawing.Size(105, 46)
        Me.CtrlPreviewPrint1.TabIndex = 4
        '
        'CtrlExit1
        '
        Me.CtrlExit1.Location = New System.Drawing.Point(602, 324)
        Me.CtrlExit1.Name = "CtrlExit1"
        Me.CtrlExit1.Size = New System.Drawing.Size(56, 44)
        Me.CtrlExit1.TabIndex = 5
        '
        'MyPanel1
        '
        Me.MyPanel1.agBorderStyle3D = System.Windows.Forms.Border3DStyle.Raised
        Me.MyPanel1.agRoundCornerRadius = 0
        Me.MyPanel1.Controls.Add(Me.DateFin)
        Me.MyPanel1.Controls.Add(Me.DateDeb)
        Me.MyPanel1.Controls.Add(Me.Label2)
        Me.MyPanel1.Controls.Add(Me.Label1)
        Me.MyPanel1.Location = New System.Drawing.Point(12, 41)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.Size = New System.Drawing.Size(382, 74)
        Me.MyPanel1.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Jusqu'au"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "A partir du "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MyPanel3
        '
        Me.MyPanel3.agBorderStyle3D = System.Windows.Forms.Border3DStyle.Raised
        Me.MyPanel3.agRoundCornerRadius = 0
        Me.MyPanel3.Controls.Add(Me.bro_ecr3)
        Me.MyPanel3.Controls.Add(Me.bro_ecr2)
        Me.MyPanel3.Controls.Add(Me.bro_ecr1)
        Me.MyPanel3.Location = New System.Drawing.Point(407, 41)
        Me.MyPanel3.Name = "MyPanel3"
        Me.MyPanel3.Size = New System.Drawing.Size(245, 74)
        Me.MyPanel3.TabIndex = 2
        '
        'bro_ecr3
        '
        Me.bro_ecr3.Location = New System.Drawing.Point(12, 48)
        Me.bro_ecr3.Name = "bro_ecr3"
        Me.bro_ecr3.Size = New System.Drawing.Size(216, 18)
        Me.bro_ecr3.TabIndex = 2
        Me.bro_ecr3.Text = "Ecritures validées seulement"
        '
        'bro_ecr2
        '
        Me.bro_ecr2.Location = New System.Drawing.Point(12, 29)
        Me.bro_ecr2.Name = "bro_ecr2"
        Me.bro_ecr2.Size = New System.Drawing.Size(216, 18)
        Me.bro_ecr2.TabIndex = 1
        Me.bro_ecr2.Text = "Ecritures validées + brouillard"
        '
        'bro_ecr1
        '
        Me.bro_ecr1.Location = New System.Drawing.Point(12, 10)
        Me.bro_ecr1.Name = "bro_ecr1"
        Me.bro_ecr1.Size = New System.Drawing.Size(216, 18)
        Me.bro_ecr1.TabIndex = 0
        Me.bro_ecr1.Text = "Brouillard seulement"
        '
        'MyPanel4
        '
        Me.MyPanel4.agBorderStyle3D = System.Windows.Forms.Border3DStyle.Raised
        Me.MyPanel4.agRoundCornerRadius = 0
        Me.MyPanel4.Controls.Add(Me.Panel2)
        Me.MyPanel4.Controls.Add(Me.Panel1)
        Me.MyPanel4.Controls.Add(Me.cond)
        Me.MyPanel4.Controls.Add(Me.det)
        Me.MyPanel4.Location = New System.Drawing.Point(407, 130)
        Me.MyPanel4.Name = "MyPanel4"
        Me.MyPanel4.Size = New System.Drawing.Size(245, 188)
        Me.MyPanel4.TabIndex = 3
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cumuls2)
        Me.Panel2.Controls.Add(Me.cumuls1)
        Me.Panel2.Location = New System.Drawing.Point(33, 124)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(185, 47)
        Me.Panel2.TabIndex = 4
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.pnt3)
        Me.Panel1.Controls.Add(Me.pnt1)
        Me.Panel1.Location = New System.Drawing.Point(33, 38)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(185, 48)
        Me.Panel1.TabIndex = 3
        '
        'cond
        '
        Me.cond.Location = New System.Drawing.Point(12, 100)
        Me.cond.Name = "cond"
        Me.cond.Size = New System.Drawing.Size(206, 18)
        Me.cond.TabIndex = 1
        Me.cond.TabStop = True
        Me.cond.Text = "Edition condensée"
        '
        'det
        '
        Me.det.Location = New System.Drawing.Point(12, 13)
        Me.det.Name = "det"
        Me.det.Size = New System.Drawing.Size(203, 18)
        Me.det.TabIndex = 0
        Me.det.TabStop = True
        Me.det.Text = "Edition détaillée"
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
        'frmJournalEcrituresParComptesNomenclature
        '
        Me.ClientSize = New System.Drawing.Size(664, 380)
        Me.Controls.Add(Me.MyPanel4)
        Me.Controls.Add(Me.MyPanel3)
        Me.Controls.Add(Me.MyPanel2)
        Me.Controls.Add(Me.MyPanel1)
        Me.Controls.Add(Me.CtrlExit1)
        Me.Controls.Add(Me.CtrlPreviewPrint1)
        Me.HelpProvider1.SetHelpKeyword(Me, "Grand livre des comptes")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.KeyPreview = True
        Me.Name = "frmJournalEcrituresParComptesNomenclature"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Controls.SetChildIndex(Me.CtrlPreviewPrint1, 0)
        Me.Controls.SetChildIndex(Me.CtrlExit1, 0)
        Me.Controls.SetChildIndex(Me.MyPanel1, 0)
        Me.Controls.SetChildIndex(Me.MyPanel2, 0)
        Me.Controls.SetChildIndex(Me.MyPanel3, 0)
        Me.Controls.SetChildIndex(Me.MyPanel4, 0)
        Me.MyPanel2.ResumeLayout(False)
        Me.MyPanel2.PerformLayout()
        Me.MyPanel1.ResumeLayout(False)
        Me.MyPanel1.PerformLayout()
        Me.MyPanel3.ResumeLayout(False)
        Me.MyPanel4.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CtrlPreviewPrint1 As Valreren.Skin1.ctrlPreviewPrint
    Friend WithEvents CtrlExit1 As Valreren.Skin1.ctrlExit
    Friend WithEvents MyPanel1 As Valreren.Skin1.myPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DateDeb As Valreren.Skin1.ctrlDate
    Friend WithEvents DateFin As Valreren.Skin1.ctrlDate
    Friend WithEvents MyPanel2 As Valreren.Skin1.myPanel
    Friend WithEvents MyPanel3 As Valreren.Skin1.myPanel
    Friend WithEvents MyPanel4 As Valreren.Skin1.myPanel
    Friend WithEvents cond As Valreren.Skin1.myRadioButton
    Friend WithEvents det As Valreren.Skin1.myRadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cumuls2 As Valreren.Skin1.myRadioButton
    Friend WithEvents cumuls1 As Valreren.Skin1.myRadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pnt3 As Valreren.Skin1.myRadioButton
    Friend WithEvents pnt1 As Valreren.Skin1.myRadioButton
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents MnuPreviewPrint1 As Valreren.Skin1.mnuPreviewPrint
    Friend WithEvents bro_ecr1 As Valreren.Skin1.myRadioButton
    Friend WithEvents bro_ecr3 As Valreren.Skin1.myRadioButton
    Friend WithEvents bro_ecr2 As Valreren.Skin1.myRadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cCPT1 As Valreren.Skin1.ctrlListe
    Friend WithEvents cCPT2 As Valreren.Skin1.ctrlListe
    Friend WithEvents cbGRAP As Valreren.Skin1.myCheckBox
End Class
