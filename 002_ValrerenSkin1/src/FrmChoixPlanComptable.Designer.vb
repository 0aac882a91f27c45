<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChoixPlanComptable
    Inherits Valreren.Skin1.modVide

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChoixPlanComptable))
        Me.ctrlAnnuler = New Valreren.Skin1.ctrlBoutonEncadre()
        Me.MyPanel1 = New Valreren.Skin1.myPanel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl1 = New System.Windows.Forms.Label()
        Me.ctrlInitialiser = New Valreren.Skin1.ctrlBoutonEncadre()
        Me.ctrlValreren = New Valreren.Skin1.myRadioButton()
        Me.ctrl1982 = New Valreren.Skin1.myRadioButton()
        Me.ctrl1957 = New Valreren.Skin1.myRadioButton()
        Me.MyPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ctrlAnnuler
        '
        Me.ctrlAnnuler.agTextColor = System.Drawing.SystemColors.ControlText
        Me.ctrlAnnuler.agTexte = "&Annuler"
        Me.ctrlAnnuler.agTooltipText = ""
        Me.ctrlAnnuler.Location = New System.Drawing.Point(338, 304)
        Me.ctrlAnnuler.Name = "ctrlAnnuler"
        Me.ctrlAnnuler.Size = New System.Drawing.Size(114, 45)
        Me.ctrlAnnuler.TabIndex = 3
        '
        'MyPanel1
        '
        Me.MyPanel1.agBorderStyle3D = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.MyPanel1.agRoundCornerRadius = 0
        Me.MyPanel1.Controls.Add(Me.Label8)
        Me.MyPanel1.Controls.Add(Me.Label7)
        Me.MyPanel1.Controls.Add(Me.Label4)
        Me.MyPanel1.Controls.Add(Me.Label5)
        Me.MyPanel1.Controls.Add(Me.Label6)
        Me.MyPanel1.Controls.Add(Me.Label2)
        Me.MyPanel1.Controls.Add(Me.Label3)
        Me.MyPanel1.Controls.Add(Me.Label1)
        Me.MyPanel1.Controls.Add(Me.lbl1)
        Me.MyPanel1.Location = New System.Drawing.Point(13, 13)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.Size = New System.Drawing.Size(439, 226)
        Me.MyPanel1.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(16, 181)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(402, 31)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "Attention ! Si vous souhaitez échanger des données avec une autre installation, v" & _
    "ous devez nécessairement choisir le même plan comptable."
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(16, 109)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(402, 72)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = resources.GetString("Label7.Text")
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(14, 59)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(16, 25)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "•"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(37, 88)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(381, 17)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Le plan comptable 1999 / 1982  (par défaut)"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(14, 79)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(16, 25)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "•"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(37, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(381, 17)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Le plan comptable 1957."
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(37, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(381, 31)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Le plan comptable simplifié (nomenclature Valreren).  "
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(16, 25)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "•"
        '
        'lbl1
        '
        Me.lbl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1.Location = New System.Drawing.Point(16, 12)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(367, 16)
        Me.lbl1.TabIndex = 0
        Me.lbl1.Text = "Vous avez le choix entre les trois plans comptables suivants :"
        '
        'ctrlInitialiser
        '
        Me.ctrlInitialiser.agTextColor = System.Drawing.SystemColors.ControlText
        Me.ctrlInitialiser.agTexte = "&Initialiser le plan comptable"
        Me.ctrlInitialiser.agTooltipText = ""
        Me.ctrlInitialiser.Enabled = False
        Me.ctrlInitialiser.Location = New System.Drawing.Point(13, 304)
        Me.ctrlInitialiser.Name = "ctrlInitialiser"
        Me.ctrlInitialiser.Size = New System.Drawing.Size(196, 45)
        Me.ctrlInitialiser.TabIndex = 4
        '
        'ctrlValreren
        '
        Me.ctrlValreren.AutoSize = True
        Me.ctrlValreren.Location = New System.Drawing.Point(163, 245)
        Me.ctrlValreren.Name = "ctrlValreren"
        Me.ctrlValreren.Size = New System.Drawing.Size(138, 17)
        Me.ctrlValreren.TabIndex = 5
        Me.ctrlValreren.Text = "Plan comptable Valreren"
        Me.ctrlValreren.UseVisualStyleBackColor = True
        '
        'ctrl1982
        '
        Me.ctrl1982.AutoSize = True
        Me.ctrl1982.Checked = True
        Me.ctrl1982.Location = New System.Drawing.Point(163, 281)
        Me.ctrl1982.Name = "ctrl1982"
        Me.ctrl1982.Size = New System.Drawing.Size(125, 17)
        Me.ctrl1982.TabIndex = 6
        Me.ctrl1982.TabStop = True
        Me.ctrl1982.Text = "Plan comptable 1999"
        Me.ctrl1982.UseVisualStyleBackColor = True
        '
        'ctrl1957
        '
        Me.ctrl1957.AutoSize = True
        Me.ctrl1957.Location = New System.Drawing.Point(163, 263)
        Me.ctrl1957.Name = "ctrl1957"
        Me.ctrl1957.Size = New System.Drawing.Size(125, 17)
        Me.ctrl1957.TabIndex = 7
        Me.ctrl1957.Text = "Plan comptable 1957"
        Me.ctrl1957.UseVisualStyleBackColor = True
        '
        'frmChoixPlanComptable
        '
        Me.ClientSize = New System.Drawing.Size(464, 361)
        Me.Controls.Add(Me.ctrl1957)
        Me.Controls.Add(Me.ctrl1982)
        Me.Controls.Add(Me.ctrlValreren)
        Me.Controls.Add(Me.ctrlInitialiser)
        Me.Controls.Add(Me.MyPanel1)
        Me.Controls.Add(Me.ctrlAnnuler)
        Me.KeyPreview = True
        Me.Name = "frmChoixPlanComptable"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Initialisation du plan comptable de l'utilisateur "
        Me.MyPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ctrlAnnuler As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents MyPanel1 As Valreren.Skin1.myPanel
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents ctrlInitialiser As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents ctrlValreren As Valreren.Skin1.myRadioButton
    Friend WithEvents ctrl1982 As Valreren.Skin1.myRadioButton
    Friend WithEvents ctrl1957 As Valreren.Skin1.myRadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
End Class
