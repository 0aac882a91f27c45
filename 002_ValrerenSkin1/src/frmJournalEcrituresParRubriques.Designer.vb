<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJournalEcrituresParRubriques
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
        Me.DateFin = New Valreren.Skin1.ctrlDate()
        Me.DateDeb = New Valreren.Skin1.ctrlDate()
        Me.cRUB2 = New Valreren.Skin1.ctrlListe()
        Me.cRUB1 = New Valreren.Skin1.ctrlListe()
        Me.MyPanel2 = New Valreren.Skin1.myPanel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cumuls2 = New Valreren.Skin1.myRadioButton()
        Me.cumuls1 = New Valreren.Skin1.myRadioButton()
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
        Me.cond = New Valreren.Skin1.myRadioButton()
        Me.det = New Valreren.Skin1.myRadioButton()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.MnuPreviewPrint1 = New Valreren.Skin1.mnuPreviewPrint()
        Me.MyPanel2.SuspendLayout()
        Me.MyPanel1.SuspendLayout()
        Me.MyPanel3.SuspendLayout()
        Me.MyPanel4.SuspendLayout()
        Me.Panel2.SuspendLayout()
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
        Me.DateFin.agMode = Valreren.Skin1.ctrlDate.eMode.ModeToutesAnnees
        Me.DateFin.agModeLibelle = Valreren.Skin1.ctrlDate.eModeLibelle.JourSemaine
        Me.DateFin.agObligatoire = True
        Me.DateFin.agTextValue = "31/01/2006"
        Me.DateFin.agXlibelle = 103
        Me.ErrorProvider1.SetError(Me.DateFin, "xx")
        Me.ErrorProvider1.SetIconAlignment(Me.DateFin, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider1.SetIconPadding(Me.DateFin, 5)
        Me.DateFin.Location = New System.Drawing.Point(124, 41)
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
        Me.DateDeb.Location = New System.Drawing.Point(124, 13)
        Me.DateDeb.Name = "DateDeb"
        Me.DateDeb.Size = New System.Drawing.Size(215, 22)
        Me.DateDeb.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.DateDeb, "Entrez ici la date de début de l'édition")
        '
        'cRUB2
        '
        Me.cRUB2.agAutoriserGRAP = False
        Me.cRUB2.agAvecLibelle = True
        Me.cRUB2.agLargeurSaisie = 40
        Me.cRUB2.agLibelle = ""
        Me.cRUB2.agMode = Valreren.Skin1.ctrlListe.eMode.RubriquesComptables
        Me.cRUB2.agObligatoire = True
        Me.cRUB2.agPasDeBouton = False
        Me.cRUB2.agRepositionnementListe = True
        Me.cRUB2.agSelection = "CLE <> 'SIG'"
        Me.cRUB2.agValue = ""
        Me.cRUB2.agXlibelle = 70
        Me.ErrorProvider1.SetError(Me.cRUB2, "Erreur")
        Me.ErrorProvider1.SetIconAlignment(Me.cRUB2, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cRUB2, 5)
        Me.cRUB2.Location = New System.Drawing.Point(124, 80)
        Me.cRUB2.Name = "cRUB2"
        Me.cRUB2.Size = New System.Drawing.Size(242, 21)
        Me.cRUB2.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.cRUB2, "Table des rubriques : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône l" & _
        "iste")
        '
        'cRUB1
        '
        Me.cRUB1.agAutoriserGRAP = False
        Me.cRUB1.agAvecLibelle = True
        Me.cRUB1.agLargeurSaisie = 40
        Me.cRUB1.agLibelle = ""
        Me.cRUB1.agMode = Valreren.Skin1.ctrlListe.eMode.RubriquesComptables
        Me.cRUB1.agObligatoire = True
        Me.cRUB1.agPasDeBouton = False
        Me.cRUB1.agRepositionnementListe = True
        Me.cRUB1.agSelection = "CLE <> 'SIG'"
        Me.cRUB1.agValue = ""
        Me.cRUB1.agXlibelle = 70
        Me.ErrorProvider1.SetError(Me.cRUB1, "Erreur")
        Me.ErrorProvider1.SetIconAlignment(Me.cRUB1, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cRUB1, 5)
        Me.cRUB1.Location = New System.Drawing.Point(124, 38)
        Me.cRUB1.Name = "cRUB1"
        Me.cRUB1.Size = New System.Drawing.Size(232, 21)
        Me.cRUB1.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.cRUB1, "Table des rubriques : bouton droit de la souris, Ctrl-Entrée ou clic sur l'icône l" & _
        "iste")
        '
        'MyPanel2
        '
        Me.MyPanel2.agBorderStyle3D = System.Windows.Forms.Border3DStyle.Raised
        Me.MyPanel2.agRoundCornerRadius = 0
        Me.MyPanel2.Controls.Add(Me.cRUB2)
        Me.MyPanel2.Controls.Add(Me.cRUB1)
        Me.MyPanel2.Controls.Add(Me.Label4)
        Me.MyPanel2.Controls.Add(Me.Label3)
        Me.MyPanel2.Location = New System.Drawing.Point(12, 130)
        Me.MyPanel2.Name = "MyPanel2"
        Me.MyPanel2.Size = New System.Drawing.Size(382, 135)
        Me.MyPanel2.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "A la rubrique"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "De la rubrique"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'CtrlPreviewPrint1
        '
        Me.CtrlPreviewPrint1.agPreviewActif = False
        Me.CtrlPreviewPrint1.agPrintActif = False
        Me.CtrlPreviewPrint1.Location = New System.Drawing.Point(12, 271)
        Me.CtrlPreviewPrint1.Name = "CtrlPreviewPrint1"
        Me.CtrlPreviewPrint1.Size = New System.Drawing.Size(105, 46)
        Me.CtrlPreviewPrint1.TabIndex = 4
        '
        'CtrlExit1
        '
        Me.CtrlExit1.Location = New System.Drawing.Point(596, 271)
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
        Me.MyPanel4.Controls.Add(Me.cond)
        Me.MyPanel4.Controls.Add(Me.det)
        Me.MyPanel4.Location = New System.Drawing.Point(407, 130)
        Me.MyPanel4.Name = "MyPanel4"
        Me.MyPanel4.Size = New System.Drawing.Size(245, 135)
        Me.MyPanel4.TabIndex = 3
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cumuls2)
        Me.Panel2.Controls.Add(Me.cumuls1)
        Me.Panel2.Location = New System.Drawing.Point(33, 65)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(185, 47)
        Me.Panel2.TabIndex = 4
        '
        'cond
        '
        Me.cond.Location = New System.Drawing.Point(12, 41)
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
        'frmJournalEcrituresParRubriques
        '
        Me.ClientSize = New System.Drawing.Size(664, 324)
        Me.Controls.Add(Me.MyPanel4)
        Me.Controls.Add(Me.MyPanel3)
        Me.Controls.Add(Me.MyPanel2)
        Me.Controls.Add(Me.MyPanel1)
        Me.Controls.Add(Me.CtrlExit1)
        Me.Controls.Add(Me.CtrlPreviewPrint1)
        Me.HelpProvider1.SetHelpKeyword(Me, "Grand livre des comptes")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.KeyPreview = True
        Me.Name = "frmJournalEcrituresParRubriques"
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
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents MnuPreviewPrint1 As Valreren.Skin1.mnuPreviewPrint
    Friend WithEvents bro_ecr1 As Valreren.Skin1.myRadioButton
    Friend WithEvents bro_ecr3 As Valreren.Skin1.myRadioButton
    Friend WithEvents bro_ecr2 As Valreren.Skin1.myRadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cRUB1 As Valreren.Skin1.ctrlListe
    Friend WithEvents cRUB2 As Valreren.Skin1.ctrlListe
End Class
