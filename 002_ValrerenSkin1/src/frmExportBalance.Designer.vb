<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExportBalance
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
        Me.CtrlExit1 = New Valreren.Skin1.ctrlExit()
        Me.MyPanel1 = New Valreren.Skin1.myPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MyPanel3 = New Valreren.Skin1.myPanel()
        Me.bro_ecr3 = New Valreren.Skin1.myRadioButton()
        Me.bro_ecr2 = New Valreren.Skin1.myRadioButton()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.cExportBC = New Valreren.Skin1.ctrlBoutonEncadre()
        Me.cExportBT = New Valreren.Skin1.ctrlBoutonEncadre()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.MyPanel1.SuspendLayout()
        Me.MyPanel3.SuspendLayout()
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
        Me.DateFin.Location = New System.Drawing.Point(146, 43)
        Me.DateFin.Name = "DateFin"
        Me.DateFin.Size = New System.Drawing.Size(215, 21)
        Me.DateFin.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.DateFin, "Entrez ici la date de fin de l'exportation")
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
        Me.DateDeb.Location = New System.Drawing.Point(146, 15)
        Me.DateDeb.Name = "DateDeb"
        Me.DateDeb.Size = New System.Drawing.Size(215, 22)
        Me.DateDeb.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.DateDeb, "Entrez ici la date de début de l'exportation")
        '
        'CtrlExit1
        '
        Me.CtrlExit1.Location = New System.Drawing.Point(365, 222)
        Me.CtrlExit1.Name = "CtrlExit1"
        Me.CtrlExit1.Size = New System.Drawing.Size(56, 44)
        Me.CtrlExit1.TabIndex = 4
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
        Me.MyPanel1.Size = New System.Drawing.Size(409, 74)
        Me.MyPanel1.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(34, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Jusqu'au"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(35, 17)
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
        Me.MyPanel3.Location = New System.Drawing.Point(12, 121)
        Me.MyPanel3.Name = "MyPanel3"
        Me.MyPanel3.Size = New System.Drawing.Size(409, 44)
        Me.MyPanel3.TabIndex = 1
        '
        'bro_ecr3
        '
        Me.bro_ecr3.Location = New System.Drawing.Point(212, 14)
        Me.bro_ecr3.Name = "bro_ecr3"
        Me.bro_ecr3.Size = New System.Drawing.Size(186, 18)
        Me.bro_ecr3.TabIndex = 1
        Me.bro_ecr3.Text = "Ecritures validées seulement"
        '
        'bro_ecr2
        '
        Me.bro_ecr2.Location = New System.Drawing.Point(16, 14)
        Me.bro_ecr2.Name = "bro_ecr2"
        Me.bro_ecr2.Size = New System.Drawing.Size(190, 18)
        Me.bro_ecr2.TabIndex = 0
        Me.bro_ecr2.Text = "Ecritures validées + brouillard"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'cExportBC
        '
        Me.cExportBC.agTextColor = System.Drawing.SystemColors.ControlText
        Me.cExportBC.agTexte = "Exporter la balance des &comptes"
        Me.cExportBC.agTooltipText = ""
        Me.cExportBC.Location = New System.Drawing.Point(12, 171)
        Me.cExportBC.Name = "cExportBC"
        Me.cExportBC.Size = New System.Drawing.Size(197, 45)
        Me.cExportBC.TabIndex = 2
        '
        'cExportBT
        '
        Me.cExportBT.agTextColor = System.Drawing.SystemColors.ControlText
        Me.cExportBT.agTexte = "Exporter la balance de &trésorerie"
        Me.cExportBT.agTooltipText = ""
        Me.cExportBT.Location = New System.Drawing.Point(224, 171)
        Me.cExportBT.Name = "cExportBT"
        Me.cExportBT.Size = New System.Drawing.Size(197, 45)
        Me.cExportBT.TabIndex = 3
        '
        'frmExportBalance
        '
        Me.ClientSize = New System.Drawing.Size(437, 277)
        Me.Controls.Add(Me.cExportBT)
        Me.Controls.Add(Me.cExportBC)
        Me.Controls.Add(Me.MyPanel3)
        Me.Controls.Add(Me.MyPanel1)
        Me.Controls.Add(Me.CtrlExit1)
        Me.HelpProvider1.SetHelpKeyword(Me, "Balance des comptes")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.KeyPreview = True
        Me.Name = "frmExportBalance"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Controls.SetChildIndex(Me.CtrlExit1, 0)
        Me.Controls.SetChildIndex(Me.MyPanel1, 0)
        Me.Controls.SetChildIndex(Me.MyPanel3, 0)
        Me.Controls.SetChildIndex(Me.cExportBC, 0)
        Me.Controls.SetChildIndex(Me.cExportBT, 0)
        Me.MyPanel1.ResumeLayout(False)
        Me.MyPanel1.PerformLayout()
        Me.MyPanel3.ResumeLayout(False)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CtrlExit1 As ctrlExit
    Friend WithEvents MyPanel1 As myPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DateDeb As ctrlDate
    Friend WithEvents DateFin As ctrlDate
    Friend WithEvents MyPanel3 As myPanel
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents bro_ecr3 As myRadioButton
    Friend WithEvents bro_ecr2 As myRadioButton
    Friend WithEvents cExportBC As ctrlBoutonEncadre
    Friend WithEvents cExportBT As ctrlBoutonEncadre
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
