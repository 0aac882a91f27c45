<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJournalTresorerie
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
        Me.components = New System.ComponentModel.Container
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.DateFin = New Valreren.Skin1.ctrlDate
        Me.DateDeb = New Valreren.Skin1.ctrlDate
        Me.CtrlPreviewPrint1 = New Valreren.Skin1.ctrlPreviewPrint
        Me.CtrlExit1 = New Valreren.Skin1.ctrlExit
        Me.MyPanel1 = New Valreren.Skin1.myPanel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.MyPanel3 = New Valreren.Skin1.myPanel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.rbCONDS = New Valreren.Skin1.myRadioButton
        Me.rbCONDA = New Valreren.Skin1.myRadioButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.rbPASNOM = New Valreren.Skin1.myRadioButton
        Me.rbNOM = New Valreren.Skin1.myRadioButton
        Me.rbCOND = New Valreren.Skin1.myRadioButton
        Me.rbDET = New Valreren.Skin1.myRadioButton
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.MnuPreviewPrint1 = New Valreren.Skin1.mnuPreviewPrint
        Me.MyPanel2 = New Valreren.Skin1.myPanel
        Me.bro_ecr3 = New Valreren.Skin1.myRadioButton
        Me.bro_ecr2 = New Valreren.Skin1.myRadioButton
        Me.bro_ecr1 = New Valreren.Skin1.myRadioButton
        Me.MyPanel4 = New Valreren.Skin1.myPanel
        Me.Label3 = New System.Windows.Forms.Label
        Me.regroup_cpt = New Valreren.Skin1.myRadioButton
        Me.regroup_ctp = New Valreren.Skin1.myRadioButton
        Me.regroup_aucun = New Valreren.Skin1.myRadioButton
        Me.MyPanel1.SuspendLayout()
        Me.MyPanel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MyPanel2.SuspendLayout()
        Me.MyPanel4.SuspendLayout()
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
        Me.ErrorProvider1.SetIconPadding(Me.DateFin, 4)
        Me.DateFin.Location = New System.Drawing.Point(89, 41)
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
        Me.ErrorProvider1.SetIconPadding(Me.DateDeb, 4)
        Me.DateDeb.Location = New System.Drawing.Point(89, 13)
        Me.DateDeb.Name = "DateDeb"
        Me.DateDeb.Size = New System.Drawing.Size(215, 22)
        Me.DateDeb.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.DateDeb, "Entrez ici la date de début de l'édition")
        '
        'CtrlPreviewPrint1
        '
        Me.CtrlPreviewPrint1.agPreviewActif = True
        Me.CtrlPreviewPrint1.agPrintActif = True
        Me.CtrlPreviewPrint1.Location = New System.Drawing.Point(12, 337)
        Me.CtrlPreviewPrint1.Name = "CtrlPreviewPrint1"
        Me.CtrlPreviewPrint1.Size = New System.Drawing.Size(105, 46)
        Me.CtrlPreviewPrint1.TabIndex = 4
        '
        'CtrlExit1
        '
        Me.CtrlExit1.Location = New System.Drawing.Point(263, 337)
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
        Me.MyPanel1.Size = New System.Drawing.Size(307, 74)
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
        Me.MyPanel3.Controls.Add(Me.Panel2)
        Me.MyPanel3.Controls.Add(Me.Panel1)
        Me.MyPanel3.Controls.Add(Me.rbCOND)
        Me.MyPanel3.Controls.Add(Me.rbDET)
        Me.MyPanel3.Location = New System.Drawing.Point(12, 131)
        Me.MyPanel3.Name = "MyPanel3"
        Me.MyPanel3.Size = New System.Drawing.Size(307, 180)
        Me.MyPanel3.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.rbCONDS)
        Me.Panel2.Controls.Add(Me.rbCONDA)
        Me.Panel2.Location = New System.Drawing.Point(37, 115)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(245, 47)
        Me.Panel2.TabIndex = 5
        '
        'rbCONDS
        '
        Me.rbCONDS.Enabled = False
        Me.rbCONDS.Location = New System.Drawing.Point(3, 23)
        Me.rbCONDS.Name = "rbCONDS"
        Me.rbCONDS.Size = New System.Drawing.Size(223, 18)
        Me.rbCONDS.TabIndex = 1
        Me.rbCONDS.TabStop = True
        Me.rbCONDS.Text = "Sans cumuls journaliers"
        '
        'rbCONDA
        '
        Me.rbCONDA.Enabled = False
        Me.rbCONDA.Location = New System.Drawing.Point(3, 3)
        Me.rbCONDA.Name = "rbCONDA"
        Me.rbCONDA.Size = New System.Drawing.Size(223, 18)
        Me.rbCONDA.TabIndex = 0
        Me.rbCONDA.TabStop = True
        Me.rbCONDA.Text = "Avec cumuls journaliers"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rbPASNOM)
        Me.Panel1.Controls.Add(Me.rbNOM)
        Me.Panel1.Location = New System.Drawing.Point(37, 38)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(245, 47)
        Me.Panel1.TabIndex = 6
        '
        'rbPASNOM
        '
        Me.rbPASNOM.Enabled = False
        Me.rbPASNOM.Location = New System.Drawing.Point(3, 23)
        Me.rbPASNOM.Name = "rbPASNOM"
        Me.rbPASNOM.Size = New System.Drawing.Size(223, 18)
        Me.rbPASNOM.TabIndex = 1
        Me.rbPASNOM.TabStop = True
        Me.rbPASNOM.Text = "Sans le nom des patients"
        '
        'rbNOM
        '
        Me.rbNOM.Enabled = False
        Me.rbNOM.Location = New System.Drawing.Point(3, 3)
        Me.rbNOM.Name = "rbNOM"
        Me.rbNOM.Size = New System.Drawing.Size(223, 18)
        Me.rbNOM.TabIndex = 0
        Me.rbNOM.TabStop = True
        Me.rbNOM.Text = "Avec le nom des patients"
        '
        'rbCOND
        '
        Me.rbCOND.Location = New System.Drawing.Point(16, 91)
        Me.rbCOND.Name = "rbCOND"
        Me.rbCOND.Size = New System.Drawing.Size(216, 18)
        Me.rbCOND.TabIndex = 1
        Me.rbCOND.TabStop = True
        Me.rbCOND.Text = "Edition condensée"
        '
        'rbDET
        '
        Me.rbDET.Location = New System.Drawing.Point(16, 14)
        Me.rbDET.Name = "rbDET"
        Me.rbDET.Size = New System.Drawing.Size(216, 18)
        Me.rbDET.TabIndex = 0
        Me.rbDET.TabStop = True
        Me.rbDET.Text = "Edition détaillée"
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
        'MyPanel2
        '
        Me.MyPanel2.agBorderStyle3D = System.Windows.Forms.Border3DStyle.Raised
        Me.MyPanel2.agRoundCornerRadius = 0
        Me.MyPanel2.Controls.Add(Me.bro_ecr3)
        Me.MyPanel2.Controls.Add(Me.bro_ecr2)
        Me.MyPanel2.Controls.Add(Me.bro_ecr1)
        Me.MyPanel2.Location = New System.Drawing.Point(334, 41)
        Me.MyPanel2.Name = "MyPanel2"
        Me.MyPanel2.Size = New System.Drawing.Size(245, 74)
        Me.MyPanel2.TabIndex = 2
        '
        'bro_ecr3
        '
        Me.bro_ecr3.Checked = True
        Me.bro_ecr3.Location = New System.Drawing.Point(30, 46)
        Me.bro_ecr3.Name = "bro_ecr3"
        Me.bro_ecr3.Size = New System.Drawing.Size(190, 18)
        Me.bro_ecr3.TabIndex = 2
        Me.bro_ecr3.TabStop = True
        Me.bro_ecr3.Text = "Ecritures validées seulement"
        '
        'bro_ecr2
        '
        Me.bro_ecr2.Location = New System.Drawing.Point(30, 27)
        Me.bro_ecr2.Name = "bro_ecr2"
        Me.bro_ecr2.Size = New System.Drawing.Size(190, 18)
        Me.bro_ecr2.TabIndex = 1
        Me.bro_ecr2.Text = "Ecritures validées + brouillard"
        '
        'bro_ecr1
        '
        Me.bro_ecr1.Location = New System.Drawing.Point(30, 8)
        Me.bro_ecr1.Name = "bro_ecr1"
        Me.bro_ecr1.Size = New System.Drawing.Size(190, 18)
        Me.bro_ecr1.TabIndex = 0
        Me.bro_ecr1.Text = "Brouillard seulement"
        '
        'MyPanel4
        '
        Me.MyPanel4.agBorderStyle3D = System.Windows.Forms.Border3DStyle.Raised
        Me.MyPanel4.agRoundCornerRadius = 0
        Me.MyPanel4.Controls.Add(Me.Label3)
        Me.MyPanel4.Controls.Add(Me.regroup_cpt)
        Me.MyPanel4.Controls.Add(Me.regroup_ctp)
        Me.MyPanel4.Controls.Add(Me.regroup_aucun)
        Me.MyPanel4.Location = New System.Drawing.Point(334, 131)
        Me.MyPanel4.Name = "MyPanel4"
        Me.MyPanel4.Size = New System.Drawing.Size(245, 180)
        Me.MyPanel4.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Regroupement :"
        '
        'regroup_cpt
        '
        Me.regroup_cpt.Location = New System.Drawing.Point(30, 109)
        Me.regroup_cpt.Name = "regroup_cpt"
        Me.regroup_cpt.Size = New System.Drawing.Size(198, 18)
        Me.regroup_cpt.TabIndex = 2
        Me.regroup_cpt.Text = "Par comptes de la nomenclature"
        '
        'regroup_ctp
        '
        Me.regroup_ctp.Location = New System.Drawing.Point(30, 85)
        Me.regroup_ctp.Name = "regroup_ctp"
        Me.regroup_ctp.Size = New System.Drawing.Size(198, 18)
        Me.regroup_ctp.TabIndex = 1
        Me.regroup_ctp.Text = "Par comptes de trésorerie"
        '
        'regroup_aucun
        '
        Me.regroup_aucun.Checked = True
        Me.regroup_aucun.Location = New System.Drawing.Point(30, 61)
        Me.regroup_aucun.Name = "regroup_aucun"
        Me.regroup_aucun.Size = New System.Drawing.Size(198, 18)
        Me.regroup_aucun.TabIndex = 0
        Me.regroup_aucun.TabStop = True
        Me.regroup_aucun.Text = "Aucun"
        '
        'frmJournalTresorerie
        '
        Me.ClientSize = New System.Drawing.Size(591, 395)
        Me.Controls.Add(Me.MyPanel4)
        Me.Controls.Add(Me.MyPanel2)
        Me.Controls.Add(Me.MyPanel3)
        Me.Controls.Add(Me.MyPanel1)
        Me.Controls.Add(Me.CtrlExit1)
        Me.Controls.Add(Me.CtrlPreviewPrint1)
        Me.HelpProvider1.SetHelpKeyword(Me, "Journaux des dépenses et des recettes")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.KeyPreview = True
        Me.Name = "frmJournalTresorerie"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Controls.SetChildIndex(Me.CtrlPreviewPrint1, 0)
        Me.Controls.SetChildIndex(Me.CtrlExit1, 0)
        Me.Controls.SetChildIndex(Me.MyPanel1, 0)
        Me.Controls.SetChildIndex(Me.MyPanel3, 0)
        Me.Controls.SetChildIndex(Me.MyPanel2, 0)
        Me.Controls.SetChildIndex(Me.MyPanel4, 0)
        Me.MyPanel1.ResumeLayout(False)
        Me.MyPanel1.PerformLayout()
        Me.MyPanel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MyPanel2.ResumeLayout(False)
        Me.MyPanel4.ResumeLayout(False)
        Me.MyPanel4.PerformLayout()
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
    Friend WithEvents MyPanel3 As Valreren.Skin1.myPanel
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents MnuPreviewPrint1 As Valreren.Skin1.mnuPreviewPrint
    Friend WithEvents rbCOND As Valreren.Skin1.myRadioButton
    Friend WithEvents rbDET As Valreren.Skin1.myRadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents rbCONDS As Valreren.Skin1.myRadioButton
    Friend WithEvents rbCONDA As Valreren.Skin1.myRadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rbPASNOM As Valreren.Skin1.myRadioButton
    Friend WithEvents rbNOM As Valreren.Skin1.myRadioButton
    Friend WithEvents MyPanel2 As Valreren.Skin1.myPanel
    Friend WithEvents bro_ecr3 As Valreren.Skin1.myRadioButton
    Friend WithEvents bro_ecr2 As Valreren.Skin1.myRadioButton
    Friend WithEvents bro_ecr1 As Valreren.Skin1.myRadioButton
    Friend WithEvents MyPanel4 As Valreren.Skin1.myPanel
    Friend WithEvents regroup_cpt As Valreren.Skin1.myRadioButton
    Friend WithEvents regroup_ctp As Valreren.Skin1.myRadioButton
    Friend WithEvents regroup_aucun As Valreren.Skin1.myRadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
