<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditionTP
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
        Me.DateDeb = New Valreren.Skin1.ctrlDate()
        Me.DateFin = New Valreren.Skin1.ctrlDate()
        Me.RlvDeb = New Valreren.Skin1.ctrlDate()
        Me.RlvFin = New Valreren.Skin1.ctrlDate()
        Me.cTIE = New Valreren.Skin1.ctrlListe()
        Me.CtrlPreviewPrint1 = New Valreren.Skin1.ctrlPreviewPrint()
        Me.CtrlExit1 = New Valreren.Skin1.ctrlExit()
        Me.MyPanel1 = New Valreren.Skin1.myPanel()
        Me.MyPanel2 = New Valreren.Skin1.myPanel()
        Me.MyPanel3 = New Valreren.Skin1.myPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.rbDET = New Valreren.Skin1.myRadioButton()
        Me.rbCOND = New Valreren.Skin1.myRadioButton()
        Me.cbSST = New Valreren.Skin1.myCheckBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.MnuPreviewPrint1 = New Valreren.Skin1.mnuPreviewPrint()
        Me.MyPanel1.SuspendLayout()
        Me.MyPanel2.SuspendLayout()
        Me.MyPanel3.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DateDeb
        '
        Me.DateDeb.agLibelle = ""
        Me.DateDeb.agMode = Valreren.Skin1.ctrlDate.eMode.ModeToutesAnnees
        Me.DateDeb.agModeLibelle = Valreren.Skin1.ctrlDate.eModeLibelle.JourSemaine
        Me.DateDeb.agObligatoire = True
        Me.DateDeb.agXlibelle = 103
        Me.ErrorProvider1.SetIconAlignment(Me.DateDeb, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider1.SetIconPadding(Me.DateDeb, 4)
        Me.DateDeb.Location = New System.Drawing.Point(120, 13)
        Me.DateDeb.Name = "DateDeb"
        Me.DateDeb.Size = New System.Drawing.Size(215, 22)
        Me.DateDeb.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.DateDeb, "Entrez ici la date de début des actes")
        '
        'DateFin
        '
        Me.DateFin.agLibelle = ""
        Me.DateFin.agMode = Valreren.Skin1.ctrlDate.eMode.ModeToutesAnnees
        Me.DateFin.agModeLibelle = Valreren.Skin1.ctrlDate.eModeLibelle.JourSemaine
        Me.DateFin.agObligatoire = True
        Me.DateFin.agXlibelle = 103
        Me.ErrorProvider1.SetIconAlignment(Me.DateFin, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider1.SetIconPadding(Me.DateFin, 4)
        Me.DateFin.Location = New System.Drawing.Point(120, 41)
        Me.DateFin.Name = "DateFin"
        Me.DateFin.Size = New System.Drawing.Size(215, 22)
        Me.DateFin.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.DateFin, "Entrez ici la date de fin des actes")
        '
        'RlvDeb
        '
        Me.RlvDeb.agLibelle = ""
        Me.RlvDeb.agMode = Valreren.Skin1.ctrlDate.eMode.ModeToutesAnnees
        Me.RlvDeb.agModeLibelle = Valreren.Skin1.ctrlDate.eModeLibelle.JourSemaine
        Me.RlvDeb.agObligatoire = False
        Me.RlvDeb.agXlibelle = 103
        Me.ErrorProvider1.SetIconAlignment(Me.RlvDeb, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider1.SetIconPadding(Me.RlvDeb, 4)
        Me.RlvDeb.Location = New System.Drawing.Point(120, 13)
        Me.RlvDeb.Name = "RlvDeb"
        Me.RlvDeb.Size = New System.Drawing.Size(215, 22)
        Me.RlvDeb.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.RlvDeb, "Entrez ici la première date de règlement (facultatif)")
        '
        'RlvFin
        '
        Me.RlvFin.agLibelle = ""
        Me.RlvFin.agMode = Valreren.Skin1.ctrlDate.eMode.ModeToutesAnnees
        Me.RlvFin.agModeLibelle = Valreren.Skin1.ctrlDate.eModeLibelle.JourSemaine
        Me.RlvFin.agObligatoire = False
        Me.RlvFin.agXlibelle = 103
        Me.ErrorProvider1.SetIconAlignment(Me.RlvFin, System.Windows.Forms.ErrorIconAlignment.TopLeft)
        Me.ErrorProvider1.SetIconPadding(Me.RlvFin, 4)
        Me.RlvFin.Location = New System.Drawing.Point(120, 41)
        Me.RlvFin.Name = "RlvFin"
        Me.RlvFin.Size = New System.Drawing.Size(215, 22)
        Me.RlvFin.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.RlvFin, "Entrez ici la dernière date de règlement (facultatif)")
        '
        'cTIE
        '
        Me.cTIE.agAutoriserGRAP = False
        Me.cTIE.agAvecLibelle = True
        Me.cTIE.agLargeurSaisie = 68
        Me.cTIE.agMode = Valreren.Skin1.ctrlListe.eMode.TypeTP
        Me.cTIE.agObligatoire = False
        Me.cTIE.agXlibelle = 75
        Me.ErrorProvider1.SetIconAlignment(Me.cTIE, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.ErrorProvider1.SetIconPadding(Me.cTIE, 5)
        Me.cTIE.Location = New System.Drawing.Point(120, 10)
        Me.cTIE.Name = "cTIE"
        Me.cTIE.Size = New System.Drawing.Size(240, 22)
        Me.cTIE.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cTIE, "Choisissez ici le tiers payant (tous s'il est vide)")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Actes à partir du"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Jusqu'au"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Réglés à partir du"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Jusqu'au"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(13, 13)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Tiers payant"
        '
        'rbDET
        '
        Me.rbDET.Location = New System.Drawing.Point(16, 42)
        Me.rbDET.Name = "rbDET"
        Me.rbDET.Size = New System.Drawing.Size(150, 18)
        Me.rbDET.TabIndex = 1
        Me.rbDET.Text = "Edition détaillée"
        Me.rbDET.Checked = True
        Me.rbDET.TabStop = True
        '
        'rbCOND
        '
        Me.rbCOND.Location = New System.Drawing.Point(190, 42)
        Me.rbCOND.Name = "rbCOND"
        Me.rbCOND.Size = New System.Drawing.Size(150, 18)
        Me.rbCOND.TabIndex = 2
        Me.rbCOND.Text = "Edition condensée"
        '
        'cbSST
        '
        Me.cbSST.Location = New System.Drawing.Point(16, 68)
        Me.cbSST.Name = "cbSST"
        Me.cbSST.Size = New System.Drawing.Size(250, 18)
        Me.cbSST.TabIndex = 3
        Me.cbSST.Text = "Sous-totaux mensuels"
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
        Me.MyPanel1.Size = New System.Drawing.Size(370, 74)
        Me.MyPanel1.TabIndex = 0
        '
        'MyPanel2
        '
        Me.MyPanel2.agBorderStyle3D = System.Windows.Forms.Border3DStyle.Raised
        Me.MyPanel2.agRoundCornerRadius = 0
        Me.MyPanel2.Controls.Add(Me.RlvFin)
        Me.MyPanel2.Controls.Add(Me.RlvDeb)
        Me.MyPanel2.Controls.Add(Me.Label4)
        Me.MyPanel2.Controls.Add(Me.Label3)
        Me.MyPanel2.Location = New System.Drawing.Point(12, 125)
        Me.MyPanel2.Name = "MyPanel2"
        Me.MyPanel2.Size = New System.Drawing.Size(370, 74)
        Me.MyPanel2.TabIndex = 1
        '
        'MyPanel3
        '
        Me.MyPanel3.agBorderStyle3D = System.Windows.Forms.Border3DStyle.Raised
        Me.MyPanel3.agRoundCornerRadius = 0
        Me.MyPanel3.Controls.Add(Me.cTIE)
        Me.MyPanel3.Controls.Add(Me.rbDET)
        Me.MyPanel3.Controls.Add(Me.rbCOND)
        Me.MyPanel3.Controls.Add(Me.cbSST)
        Me.MyPanel3.Controls.Add(Me.Label5)
        Me.MyPanel3.Location = New System.Drawing.Point(12, 209)
        Me.MyPanel3.Name = "MyPanel3"
        Me.MyPanel3.Size = New System.Drawing.Size(370, 96)
        Me.MyPanel3.TabIndex = 2
        '
        'CtrlPreviewPrint1
        '
        Me.CtrlPreviewPrint1.agPreviewActif = True
        Me.CtrlPreviewPrint1.agPrintActif = True
        Me.CtrlPreviewPrint1.Location = New System.Drawing.Point(12, 315)
        Me.CtrlPreviewPrint1.Name = "CtrlPreviewPrint1"
        Me.CtrlPreviewPrint1.Size = New System.Drawing.Size(105, 46)
        Me.CtrlPreviewPrint1.TabIndex = 3
        '
        'CtrlExit1
        '
        Me.CtrlExit1.Location = New System.Drawing.Point(326, 317)
        Me.CtrlExit1.Name = "CtrlExit1"
        Me.CtrlExit1.Size = New System.Drawing.Size(56, 44)
        Me.CtrlExit1.TabIndex = 4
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
        'frmEditionTP
        '
        Me.ClientSize = New System.Drawing.Size(394, 372)
        Me.Controls.Add(Me.MyPanel3)
        Me.Controls.Add(Me.MyPanel2)
        Me.Controls.Add(Me.MyPanel1)
        Me.Controls.Add(Me.CtrlExit1)
        Me.Controls.Add(Me.CtrlPreviewPrint1)
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.KeyPreview = True
        Me.Name = "frmEditionTP"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Controls.SetChildIndex(Me.CtrlPreviewPrint1, 0)
        Me.Controls.SetChildIndex(Me.CtrlExit1, 0)
        Me.Controls.SetChildIndex(Me.MyPanel1, 0)
        Me.Controls.SetChildIndex(Me.MyPanel2, 0)
        Me.Controls.SetChildIndex(Me.MyPanel3, 0)
        Me.MyPanel1.ResumeLayout(False)
        Me.MyPanel1.PerformLayout()
        Me.MyPanel2.ResumeLayout(False)
        Me.MyPanel2.PerformLayout()
        Me.MyPanel3.ResumeLayout(False)
        Me.MyPanel3.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents DateDeb As ctrlDate
    Friend WithEvents DateFin As ctrlDate
    Friend WithEvents RlvDeb As ctrlDate
    Friend WithEvents RlvFin As ctrlDate
    Friend WithEvents cTIE As ctrlListe
    Friend WithEvents CtrlPreviewPrint1 As ctrlPreviewPrint
    Friend WithEvents CtrlExit1 As ctrlExit
    Friend WithEvents MyPanel1 As myPanel
    Friend WithEvents MyPanel2 As myPanel
    Friend WithEvents MyPanel3 As myPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents rbDET As myRadioButton
    Friend WithEvents rbCOND As myRadioButton
    Friend WithEvents cbSST As myCheckBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents MnuPreviewPrint1 As mnuPreviewPrint
End Class
