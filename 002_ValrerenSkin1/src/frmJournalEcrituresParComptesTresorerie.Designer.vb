<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJournalEcrituresParComptesTresorerie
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
        Me.DateFin = New ctrlDate
        Me.DateDeb = New ctrlDate
        Me.CT0 = New ctrlCheckBox
        Me.pnt1 = New myRadioButton
        Me.MyPanel2 = New myPanel
        Me.CT9 = New ctrlCheckBox
        Me.CT8 = New ctrlCheckBox
        Me.CT7 = New ctrlCheckBox
        Me.CT6 = New ctrlCheckBox
        Me.CT5 = New ctrlCheckBox
        Me.CT4 = New ctrlCheckBox
        Me.CT3 = New ctrlCheckBox
        Me.CT2 = New ctrlCheckBox
        Me.CT1 = New ctrlCheckBox
        Me.pnt3 = New myRadioButton
        Me.pnt2 = New myRadioButton
        Me.DatePoint = New ctrlDate
        Me.cumuls2 = New myRadioButton
        Me.cumuls1 = New myRadioButton
        Me.CtrlPreviewPrint1 = New ctrlPreviewPrint
        Me.CtrlExit1 = New ctrlExit
        Me.MyPanel1 = New myPanel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.MyPanel3 = New myPanel
        Me.bro_ecr3 = New myRadioButton
        Me.bro_ecr2 = New myRadioButton
        Me.bro_ecr1 = New myRadioButton
        Me.MyPanel4 = New myPanel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cond = New myRadioButton
        Me.det = New myRadioButton
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.MnuPreviewPrint1 = New mnuPreviewPrint
        Me.MyPanel2.SuspendLayout()
        Me.MyPanel1.SuspendLayout()
        Me.MyPanel3.SuspendLayout()
        Me.MyPanel4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.DateFin.agMode = ctrlDate.eMode.ModeToutesAnnees
        Me.DateFin.agModeLibelle = ctrlDate.eModeLibelle.JourSemaine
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
        Me.DateDeb.agMode = ctrlDate.eMode.ModeToutesAnnees
        Me.DateDeb.agModeLibelle = ctrlDate.eModeLibelle.JourSemaine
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
        'CT0
        '
        Me.CT0.agAutoTab = True
        Me.CT0.agTexte = "CheckBox1"
        Me.CT0.agValue = False
        Me.CT0.AutoSize = True
        Me.CT0.Location = New System.Drawing.Point(25, 11)
        Me.CT0.Name = "CT0"
        Me.CT0.Size = New System.Drawing.Size(84, 20)
        Me.CT0.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.CT0, "Cochez un ou plusieurs comptes de trésorerie")
        '
        'pnt1
        '
        Me.pnt1.Enabled = False
        Me.pnt1.Location = New System.Drawing.Point(3, 3)
        Me.pnt1.Name = "pnt1"
        Me.pnt1.Size = New System.Drawing.Size(130, 18)
        Me.pnt1.TabIndex = 0
        Me.pnt1.TabStop = True
        Me.pnt1.Text = "Ecritures pointées"
        Me.ToolTip1.SetToolTip(Me.pnt1, "Edition incluant uniquement les écritures pointées")
        '
        'MyPanel2
        '
        Me.MyPanel2.agBorderStyle3D = System.Windows.Forms.Border3DStyle.Raised
        Me.MyPanel2.agRoundCornerRadius = 0
        Me.MyPanel2.Controls.Add(Me.CT0)
        Me.MyPanel2.Controls.Add(Me.CT9)
        Me.MyPanel2.Controls.Add(Me.CT8)
        Me.MyPanel2.Controls.Add(Me.CT7)
        Me.MyPanel2.Controls.Add(Me.CT6)
        Me.MyPanel2.Controls.Add(Me.CT5)
        Me.MyPanel2.Controls.Add(Me.CT4)
        Me.MyPanel2.Controls.Add(Me.CT3)
        Me.MyPanel2.Controls.Add(Me.CT2)
        Me.MyPanel2.Controls.Add(Me.CT1)
        Me.MyPanel2.Location = New System.Drawing.Point(12, 130)
        Me.MyPanel2.Name = "MyPanel2"
        Me.MyPanel2.Size = New System.Drawing.Size(314, 218)
        Me.MyPanel2.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.MyPanel2, "Cochez un ou plusieurs comptes de trésorerie")
        '
        'CT9
        '
        Me.CT9.agAutoTab = True
        Me.CT9.agTexte = "CheckBox1"
        Me.CT9.agValue = False
        Me.CT9.AutoSize = True
        Me.CT9.Location = New System.Drawing.Point(25, 191)
        Me.CT9.Name = "CT9"
        Me.CT9.Size = New System.Drawing.Size(84, 20)
        Me.CT9.TabIndex = 9
        '
        'CT8
        '
        Me.CT8.agAutoTab = True
        Me.CT8.agTexte = "CheckBox1"
        Me.CT8.agValue = False
        Me.CT8.AutoSize = True
        Me.CT8.Location = New System.Drawing.Point(25, 171)
        Me.CT8.Name = "CT8"
        Me.CT8.Size = New System.Drawing.Size(84, 20)
        Me.CT8.TabIndex = 8
        '
        'CT7
        '
        Me.CT7.agAutoTab = True
        Me.CT7.agTexte = "CheckBox1"
        Me.CT7.agValue = False
        Me.CT7.AutoSize = True
        Me.CT7.Location = New System.Drawing.Point(25, 151)
        Me.CT7.Name = "CT7"
        Me.CT7.Size = New System.Drawing.Size(84, 20)
        Me.CT7.TabIndex = 7
        '
        'CT6
        '
        Me.CT6.agAutoTab = True
        Me.CT6.agTexte = "CheckBox1"
        Me.CT6.agValue = False
        Me.CT6.AutoSize = True
        Me.CT6.Location = New System.Drawing.Point(25, 131)
        Me.CT6.Name = "CT6"
        Me.CT6.Size = New System.Drawing.Size(84, 20)
        Me.CT6.TabIndex = 6
        '
        'CT5
        '
        Me.CT5.agAutoTab = True
        Me.CT5.agTexte = "CheckBox1"
        Me.CT5.agValue = False
        Me.CT5.AutoSize = True
        Me.CT5.Location = New System.Drawing.Point(25, 111)
        Me.CT5.Name = "CT5"
        Me.CT5.Size = New System.Drawing.Size(84, 20)
        Me.CT5.TabIndex = 5
        '
        'CT4
        '
        Me.CT4.agAutoTab = True
        Me.CT4.agTexte = "CheckBox1"
        Me.CT4.agValue = False
        Me.CT4.AutoSize = True
        Me.CT4.Location = New System.Drawing.Point(25, 91)
        Me.CT4.Name = "CT4"
        Me.CT4.Size = New System.Drawing.Size(84, 20)
        Me.CT4.TabIndex = 4
        '
        'CT3
        '
        Me.CT3.agAutoTab = True
        Me.CT3.agTexte = "CheckBox1"
        Me.CT3.agValue = False
        Me.CT3.AutoSize = True
        Me.CT3.Location = New System.Drawing.Point(25, 71)
        Me.CT3.Name = "CT3"
        Me.CT3.Size = New System.Drawing.Size(84, 20)
        Me.CT3.TabIndex = 3
        '
        'CT2
        '
        Me.CT2.agAutoTab = True
        Me.CT2.agTexte = "CheckBox1"
        Me.CT2.agValue = False
        Me.CT2.AutoSize = True
        Me.CT2.Location = New System.Drawing.Point(25, 51)
        Me.CT2.Name = "CT2"
        Me.CT2.Size = New System.Drawing.Size(84, 20)
        Me.CT2.TabIndex = 2
        '
        'CT1
        '
        Me.CT1.agAutoTab = True
        Me.CT1.agTexte = "CheckBox1"
        Me.CT1.agValue = False
        Me.CT1.AutoSize = True
        Me.CT1.Location = New System.Drawing.Point(25, 31)
        Me.CT1.Name = "CT1"
        Me.CT1.Size = New System.Drawing.Size(84, 20)
        Me.CT1.TabIndex = 1
        '
        'pnt3
        '
        Me.pnt3.Enabled = False
        Me.pnt3.Location = New System.Drawing.Point(3, 41)
        Me.pnt3.Name = "pnt3"
        Me.pnt3.Size = New System.Drawing.Size(149, 18)
        Me.pnt3.TabIndex = 2
        Me.pnt3.TabStop = True
        Me.pnt3.Text = "Toutes les écritures"
        Me.ToolTip1.SetToolTip(Me.pnt3, "Edition incluant toutes les écritures (pointées ou non)")
        '
        'pnt2
        '
        Me.pnt2.Enabled = False
        Me.pnt2.Location = New System.Drawing.Point(3, 22)
        Me.pnt2.Name = "pnt2"
        Me.pnt2.Size = New System.Drawing.Size(159, 18)
        Me.pnt2.TabIndex = 1
        Me.pnt2.TabStop = True
        Me.pnt2.Text = "Ecritures non pointées au "
        Me.ToolTip1.SetToolTip(Me.pnt2, "Edition incluant uniquement les écritures non pointées à la date donnée")
        '
        'DatePoint
        '
        Me.DatePoint.agDateValue = New Date(2006, 1, 31, 11, 5, 45, 0)
        Me.DatePoint.agLibelle = ""
        Me.DatePoint.agMode = ctrlDate.eMode.ModeToutesAnnees
        Me.DatePoint.agModeLibelle = ctrlDate.eModeLibelle.JourSemaine
        Me.DatePoint.agObligatoire = True
        Me.DatePoint.agTextValue = "31/01/2006"
        Me.DatePoint.agXlibelle = 103
        Me.DatePoint.Enabled = False
        Me.ErrorProvider1.SetError(Me.DatePoint, "xxx")
        Me.ErrorProvider1.SetIconAlignment(Me.DatePoint, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider1.SetIconPadding(Me.DatePoint, 5)
        Me.DatePoint.Location = New System.Drawing.Point(168, 22)
        Me.DatePoint.Name = "DatePoint"
        Me.DatePoint.Size = New System.Drawing.Size(94, 24)
        Me.DatePoint.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.DatePoint, "Entrez ici la date de pointage")
        '
        'cumuls2
        '
        Me.cumuls2.Enabled = False
        Me.cumuls2.Location = New System.Drawing.Point(3, 23)
        Me.cumuls2.Name = "cumuls2"
        Me.cumuls2.Size = New System.Drawing.Size(239, 18)
        Me.cumuls2.TabIndex = 1
        Me.cumuls2.TabStop = True
        Me.cumuls2.Text = "Sans cumuls journaliers"
        '
        'cumuls1
        '
        Me.cumuls1.Enabled = False
        Me.cumuls1.Location = New System.Drawing.Point(3, 3)
        Me.cumuls1.Name = "cumuls1"
        Me.cumuls1.Size = New System.Drawing.Size(239, 18)
        Me.cumuls1.TabIndex = 0
        Me.cumuls1.TabStop = True
        Me.cumuls1.Text = "Avec cumuls journaliers"
        '
        'CtrlPreviewPrint1
        '
        Me.CtrlPreviewPrint1.agPreviewActif = False
        Me.CtrlPreviewPrint1.agPrintActif = False
        Me.CtrlPreviewPrint1.Location = New System.Drawing.Point(12, 354)
        Me.CtrlPreviewPrint1.Name = "CtrlPreviewPrint1"
        Me.CtrlPreviewPrint1.Size = New System.Drawing.Size(105, 46)
        Me.CtrlPreviewPrint1.TabIndex = 4
        '
        'CtrlExit1
        '
        Me.CtrlExit1.Location = New System.Drawing.Point(602, 354)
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
        Me.MyPanel1.Size = New System.Drawing.Size(314, 74)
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
        Me.MyPanel3.Location = New System.Drawing.Point(341, 41)
        Me.MyPanel3.Name = "MyPanel3"
        Me.MyPanel3.Size = New System.Drawing.Size(315, 74)
        Me.MyPanel3.TabIndex = 2
        '
        'bro_ecr3
        '
        Me.bro_ecr3.Location = New System.Drawing.Point(12, 48)
        Me.bro_ecr3.Name = "bro_ecr3"
        Me.bro_ecr3.Size = New System.Drawing.Size(233, 18)
        Me.bro_ecr3.TabIndex = 2
        Me.bro_ecr3.Text = "Ecritures validées seulement"
        '
        'bro_ecr2
        '
        Me.bro_ecr2.Location = New System.Drawing.Point(12, 29)
        Me.bro_ecr2.Name = "bro_ecr2"
        Me.bro_ecr2.Size = New System.Drawing.Size(233, 18)
        Me.bro_ecr2.TabIndex = 1
        Me.bro_ecr2.Text = "Ecritures validées + brouillard"
        '
        'bro_ecr1
        '
        Me.bro_ecr1.Location = New System.Drawing.Point(12, 10)
        Me.bro_ecr1.Name = "bro_ecr1"
        Me.bro_ecr1.Size = New System.Drawing.Size(233, 18)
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
        Me.MyPanel4.Location = New System.Drawing.Point(341, 130)
        Me.MyPanel4.Name = "MyPanel4"
        Me.MyPanel4.Size = New System.Drawing.Size(315, 218)
        Me.MyPanel4.TabIndex = 3
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cumuls2)
        Me.Panel2.Controls.Add(Me.cumuls1)
        Me.Panel2.Location = New System.Drawing.Point(33, 140)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(245, 47)
        Me.Panel2.TabIndex = 4
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.DatePoint)
        Me.Panel1.Controls.Add(Me.pnt3)
        Me.Panel1.Controls.Add(Me.pnt2)
        Me.Panel1.Controls.Add(Me.pnt1)
        Me.Panel1.Location = New System.Drawing.Point(33, 38)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(278, 72)
        Me.Panel1.TabIndex = 3
        '
        'cond
        '
        Me.cond.Location = New System.Drawing.Point(12, 116)
        Me.cond.Name = "cond"
        Me.cond.Size = New System.Drawing.Size(233, 18)
        Me.cond.TabIndex = 1
        Me.cond.TabStop = True
        Me.cond.Text = "Edition condensée"
        '
        'det
        '
        Me.det.Location = New System.Drawing.Point(12, 13)
        Me.det.Name = "det"
        Me.det.Size = New System.Drawing.Size(233, 18)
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
        'frmJournalEcrituresParComptesTresorerie
        '
        Me.ClientSize = New System.Drawing.Size(664, 407)
        Me.Controls.Add(Me.MyPanel4)
        Me.Controls.Add(Me.MyPanel3)
        Me.Controls.Add(Me.MyPanel2)
        Me.Controls.Add(Me.MyPanel1)
        Me.Controls.Add(Me.CtrlExit1)
        Me.Controls.Add(Me.CtrlPreviewPrint1)
        Me.HelpProvider1.SetHelpKeyword(Me, "Livres de caisse et banques")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.KeyPreview = True
        Me.Name = "frmJournalEcrituresParComptesTresorerie"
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
    Friend WithEvents CtrlPreviewPrint1 As ctrlPreviewPrint
    Friend WithEvents CtrlExit1 As ctrlExit
    Friend WithEvents MyPanel1 As myPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DateDeb As ctrlDate
    Friend WithEvents DateFin As ctrlDate
    Friend WithEvents MyPanel2 As myPanel
    Friend WithEvents CT1 As ctrlCheckBox
    Friend WithEvents CT8 As ctrlCheckBox
    Friend WithEvents CT7 As ctrlCheckBox
    Friend WithEvents CT6 As ctrlCheckBox
    Friend WithEvents CT5 As ctrlCheckBox
    Friend WithEvents CT4 As ctrlCheckBox
    Friend WithEvents CT3 As ctrlCheckBox
    Friend WithEvents CT2 As ctrlCheckBox
    Friend WithEvents CT9 As ctrlCheckBox
    Friend WithEvents MyPanel3 As myPanel
    Friend WithEvents MyPanel4 As myPanel
    Friend WithEvents cond As myRadioButton
    Friend WithEvents det As myRadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cumuls2 As myRadioButton
    Friend WithEvents cumuls1 As myRadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pnt3 As myRadioButton
    Friend WithEvents pnt2 As myRadioButton
    Friend WithEvents pnt1 As myRadioButton
    Friend WithEvents DatePoint As ctrlDate
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents CT0 As ctrlCheckBox
    Friend WithEvents MnuPreviewPrint1 As mnuPreviewPrint
    Friend WithEvents bro_ecr1 As myRadioButton
    Friend WithEvents bro_ecr3 As myRadioButton
    Friend WithEvents bro_ecr2 As myRadioButton


End Class
