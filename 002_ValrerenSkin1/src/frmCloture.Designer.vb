<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCloture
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCloture))
        Me.MyPanel1 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl1 = New System.Windows.Forms.Label()
        Me.MyPanel2 = New System.Windows.Forms.Panel()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.rb5n = New Valreren.Skin1.myRadioButton()
        Me.rb5o = New Valreren.Skin1.myRadioButton()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.rb4n = New Valreren.Skin1.myRadioButton()
        Me.rb4o = New Valreren.Skin1.myRadioButton()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.rb3n = New Valreren.Skin1.myRadioButton()
        Me.rb3o = New Valreren.Skin1.myRadioButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.rb2n = New Valreren.Skin1.myRadioButton()
        Me.rb2o = New Valreren.Skin1.myRadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.rb1n = New Valreren.Skin1.myRadioButton()
        Me.rb1o = New Valreren.Skin1.myRadioButton()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.MyPanel7 = New Valreren.Skin1.myPanel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.MyPanel5 = New System.Windows.Forms.Panel()
        Me.pnlbak = New System.Windows.Forms.Panel()
        Me.rbbakn = New Valreren.Skin1.myRadioButton()
        Me.rbbako = New Valreren.Skin1.myRadioButton()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.MyPanel11 = New Valreren.Skin1.myPanel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnAnnuler = New Valreren.Skin1.myButton()
        Me.btnPrec = New Valreren.Skin1.myButton()
        Me.btnSuiv = New Valreren.Skin1.myButton()
        Me.btnCloture = New Valreren.Skin1.myButton()
        Me.MyPanel3 = New System.Windows.Forms.Panel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.MyPanel9 = New Valreren.Skin1.myPanel()
        Me.np7 = New System.Windows.Forms.Label()
        Me.np6 = New System.Windows.Forms.Label()
        Me.np5 = New System.Windows.Forms.Label()
        Me.np4 = New System.Windows.Forms.Label()
        Me.np3 = New System.Windows.Forms.Label()
        Me.np2 = New System.Windows.Forms.Label()
        Me.np1 = New System.Windows.Forms.Label()
        Me.np0 = New System.Windows.Forms.Label()
        Me.pnlctp5 = New System.Windows.Forms.Panel()
        Me.rbRAP5n = New Valreren.Skin1.myRadioButton()
        Me.rbRAP5o = New Valreren.Skin1.myRadioButton()
        Me.pnlctp7 = New System.Windows.Forms.Panel()
        Me.rbRAP7n = New Valreren.Skin1.myRadioButton()
        Me.rbRAP7o = New Valreren.Skin1.myRadioButton()
        Me.pnlctp4 = New System.Windows.Forms.Panel()
        Me.rbRAP4n = New Valreren.Skin1.myRadioButton()
        Me.rbRAP4o = New Valreren.Skin1.myRadioButton()
        Me.pnlctp2 = New System.Windows.Forms.Panel()
        Me.rbRAP2n = New Valreren.Skin1.myRadioButton()
        Me.rbRAP2o = New Valreren.Skin1.myRadioButton()
        Me.pnlctp6 = New System.Windows.Forms.Panel()
        Me.rbRAP6n = New Valreren.Skin1.myRadioButton()
        Me.rbRAP6o = New Valreren.Skin1.myRadioButton()
        Me.pnlctp3 = New System.Windows.Forms.Panel()
        Me.rbRAP3n = New Valreren.Skin1.myRadioButton()
        Me.rbRAP3o = New Valreren.Skin1.myRadioButton()
        Me.pnlctp1 = New System.Windows.Forms.Panel()
        Me.rbRAP1n = New Valreren.Skin1.myRadioButton()
        Me.rbRAP1o = New Valreren.Skin1.myRadioButton()
        Me.pnlctp0 = New System.Windows.Forms.Panel()
        Me.rbRAP0n = New Valreren.Skin1.myRadioButton()
        Me.rbRAP0o = New Valreren.Skin1.myRadioButton()
        Me.ctp7 = New System.Windows.Forms.Label()
        Me.ctp6 = New System.Windows.Forms.Label()
        Me.ctp5 = New System.Windows.Forms.Label()
        Me.ctp4 = New System.Windows.Forms.Label()
        Me.ctp3 = New System.Windows.Forms.Label()
        Me.ctp2 = New System.Windows.Forms.Label()
        Me.ctp1 = New System.Windows.Forms.Label()
        Me.ctp0 = New System.Windows.Forms.Label()
        Me.MyPanel8 = New Valreren.Skin1.myPanel()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.MyPanel4 = New System.Windows.Forms.Panel()
        Me.pnlarc = New System.Windows.Forms.Panel()
        Me.arcn = New Valreren.Skin1.myRadioButton()
        Me.arco = New Valreren.Skin1.myRadioButton()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.MyPanel10 = New Valreren.Skin1.myPanel()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblExercice = New System.Windows.Forms.Label()
        Me.MyPanel6 = New Valreren.Skin1.myPanel()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.MyPanel1.SuspendLayout()
        Me.MyPanel2.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.MyPanel7.SuspendLayout()
        Me.MyPanel5.SuspendLayout()
        Me.pnlbak.SuspendLayout()
        Me.MyPanel11.SuspendLayout()
        Me.MyPanel3.SuspendLayout()
        Me.MyPanel9.SuspendLayout()
        Me.pnlctp5.SuspendLayout()
        Me.pnlctp7.SuspendLayout()
        Me.pnlctp4.SuspendLayout()
        Me.pnlctp2.SuspendLayout()
        Me.pnlctp6.SuspendLayout()
        Me.pnlctp3.SuspendLayout()
        Me.pnlctp1.SuspendLayout()
        Me.pnlctp0.SuspendLayout()
        Me.MyPanel8.SuspendLayout()
        Me.MyPanel4.SuspendLayout()
        Me.pnlarc.SuspendLayout()
        Me.MyPanel10.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.MyPanel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'MyPanel1
        '
        Me.MyPanel1.Controls.Add(Me.Label11)
        Me.MyPanel1.Controls.Add(Me.Label10)
        Me.MyPanel1.Controls.Add(Me.Label9)
        Me.MyPanel1.Controls.Add(Me.Label8)
        Me.MyPanel1.Controls.Add(Me.Label7)
        Me.MyPanel1.Controls.Add(Me.Label6)
        Me.MyPanel1.Controls.Add(Me.Label1)
        Me.MyPanel1.Controls.Add(Me.lbl1)
        Me.MyPanel1.Location = New System.Drawing.Point(12, 38)
        Me.MyPanel1.Name = "MyPanel1"
        Me.MyPanel1.Size = New System.Drawing.Size(422, 255)
        Me.MyPanel1.TabIndex = 1002
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(28, 172)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(16, 25)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "•"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(28, 106)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(16, 25)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "•"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(28, 47)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(16, 25)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "•"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(52, 176)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(324, 45)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "REMARQUE : Les fiches d'immobilisation et les tiers-payant non réglés ne sont jam" & _
    "ais clôturés. Ils seront transférés tels quels dans le nouvel  exercice."
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(52, 110)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(324, 64)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = resources.GetString("Label7.Text")
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(52, 55)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(324, 45)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "ÉLIMINATION DÉFINITIVE dans le nouvel exercice de toutes les écritures comptables" & _
    " et fiscales de l'exercice à clôturer (ainsi que des éventuels exercices antérieu" & _
    "rs non clôturés)."
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(28, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(16, 25)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "•"
        '
        'lbl1
        '
        Me.lbl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1.Location = New System.Drawing.Point(52, 16)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(324, 45)
        Me.lbl1.TabIndex = 3
        Me.lbl1.Text = "MISE-À-JOUR DES SOLDES des comptes de trésorerie et des comptes patrimoniaux au d" & _
    "ébut du nouvel exercice."
        '
        'MyPanel2
        '
        Me.MyPanel2.Controls.Add(Me.Label37)
        Me.MyPanel2.Controls.Add(Me.Panel6)
        Me.MyPanel2.Controls.Add(Me.Panel5)
        Me.MyPanel2.Controls.Add(Me.Panel4)
        Me.MyPanel2.Controls.Add(Me.Panel3)
        Me.MyPanel2.Controls.Add(Me.Panel2)
        Me.MyPanel2.Controls.Add(Me.Label29)
        Me.MyPanel2.Controls.Add(Me.Label30)
        Me.MyPanel2.Controls.Add(Me.Label27)
        Me.MyPanel2.Controls.Add(Me.Label28)
        Me.MyPanel2.Controls.Add(Me.Label24)
        Me.MyPanel2.Controls.Add(Me.Label26)
        Me.MyPanel2.Controls.Add(Me.Label22)
        Me.MyPanel2.Controls.Add(Me.Label23)
        Me.MyPanel2.Controls.Add(Me.Label21)
        Me.MyPanel2.Controls.Add(Me.Label20)
        Me.MyPanel2.Controls.Add(Me.Label12)
        Me.MyPanel2.Controls.Add(Me.MyPanel7)
        Me.MyPanel2.Location = New System.Drawing.Point(440, 4)
        Me.MyPanel2.Name = "MyPanel2"
        Me.MyPanel2.Size = New System.Drawing.Size(422, 255)
        Me.MyPanel2.TabIndex = 1
        Me.MyPanel2.Visible = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(3, 2)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(13, 13)
        Me.Label37.TabIndex = 35
        Me.Label37.Text = "2"
        Me.Label37.Visible = False
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.rb5n)
        Me.Panel6.Controls.Add(Me.rb5o)
        Me.Panel6.Location = New System.Drawing.Point(278, 226)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(103, 17)
        Me.Panel6.TabIndex = 4
        '
        'rb5n
        '
        Me.rb5n.AutoSize = True
        Me.rb5n.Location = New System.Drawing.Point(55, 0)
        Me.rb5n.Name = "rb5n"
        Me.rb5n.Size = New System.Drawing.Size(45, 17)
        Me.rb5n.TabIndex = 1
        Me.rb5n.TabStop = True
        Me.rb5n.Text = "Non"
        Me.rb5n.UseVisualStyleBackColor = True
        '
        'rb5o
        '
        Me.rb5o.AutoSize = True
        Me.rb5o.Location = New System.Drawing.Point(3, 0)
        Me.rb5o.Name = "rb5o"
        Me.rb5o.Size = New System.Drawing.Size(41, 17)
        Me.rb5o.TabIndex = 0
        Me.rb5o.TabStop = True
        Me.rb5o.Text = "Oui"
        Me.rb5o.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.rb4n)
        Me.Panel5.Controls.Add(Me.rb4o)
        Me.Panel5.Location = New System.Drawing.Point(278, 201)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(103, 17)
        Me.Panel5.TabIndex = 3
        '
        'rb4n
        '
        Me.rb4n.AutoSize = True
        Me.rb4n.Location = New System.Drawing.Point(55, 0)
        Me.rb4n.Name = "rb4n"
        Me.rb4n.Size = New System.Drawing.Size(45, 17)
        Me.rb4n.TabIndex = 1
        Me.rb4n.TabStop = True
        Me.rb4n.Text = "Non"
        Me.rb4n.UseVisualStyleBackColor = True
        '
        'rb4o
        '
        Me.rb4o.AutoSize = True
        Me.rb4o.Location = New System.Drawing.Point(3, 0)
        Me.rb4o.Name = "rb4o"
        Me.rb4o.Size = New System.Drawing.Size(41, 17)
        Me.rb4o.TabIndex = 0
        Me.rb4o.TabStop = True
        Me.rb4o.Text = "Oui"
        Me.rb4o.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.rb3n)
        Me.Panel4.Controls.Add(Me.rb3o)
        Me.Panel4.Location = New System.Drawing.Point(278, 176)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(103, 17)
        Me.Panel4.TabIndex = 2
        '
        'rb3n
        '
        Me.rb3n.AutoSize = True
        Me.rb3n.Location = New System.Drawing.Point(55, 0)
        Me.rb3n.Name = "rb3n"
        Me.rb3n.Size = New System.Drawing.Size(45, 17)
        Me.rb3n.TabIndex = 1
        Me.rb3n.TabStop = True
        Me.rb3n.Text = "Non"
        Me.rb3n.UseVisualStyleBackColor = True
        '
        'rb3o
        '
        Me.rb3o.AutoSize = True
        Me.rb3o.Location = New System.Drawing.Point(3, 0)
        Me.rb3o.Name = "rb3o"
        Me.rb3o.Size = New System.Drawing.Size(41, 17)
        Me.rb3o.TabIndex = 0
        Me.rb3o.TabStop = True
        Me.rb3o.Text = "Oui"
        Me.rb3o.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.rb2n)
        Me.Panel3.Controls.Add(Me.rb2o)
        Me.Panel3.Location = New System.Drawing.Point(278, 151)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(103, 17)
        Me.Panel3.TabIndex = 1
        '
        'rb2n
        '
        Me.rb2n.AutoSize = True
        Me.rb2n.Location = New System.Drawing.Point(55, 0)
        Me.rb2n.Name = "rb2n"
        Me.rb2n.Size = New System.Drawing.Size(45, 17)
        Me.rb2n.TabIndex = 1
        Me.rb2n.TabStop = True
        Me.rb2n.Text = "Non"
        Me.rb2n.UseVisualStyleBackColor = True
        '
        'rb2o
        '
        Me.rb2o.AutoSize = True
        Me.rb2o.Location = New System.Drawing.Point(3, 0)
        Me.rb2o.Name = "rb2o"
        Me.rb2o.Size = New System.Drawing.Size(41, 17)
        Me.rb2o.TabIndex = 0
        Me.rb2o.TabStop = True
        Me.rb2o.Text = "Oui"
        Me.rb2o.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.rb1n)
        Me.Panel2.Controls.Add(Me.rb1o)
        Me.Panel2.Location = New System.Drawing.Point(278, 126)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(103, 17)
        Me.Panel2.TabIndex = 0
        '
        'rb1n
        '
        Me.rb1n.AutoSize = True
        Me.rb1n.Location = New System.Drawing.Point(55, 0)
        Me.rb1n.Name = "rb1n"
        Me.rb1n.Size = New System.Drawing.Size(45, 17)
        Me.rb1n.TabIndex = 1
        Me.rb1n.TabStop = True
        Me.rb1n.Text = "Non"
        Me.rb1n.UseVisualStyleBackColor = True
        '
        'rb1o
        '
        Me.rb1o.AutoSize = True
        Me.rb1o.Location = New System.Drawing.Point(3, 0)
        Me.rb1o.Name = "rb1o"
        Me.rb1o.Size = New System.Drawing.Size(41, 17)
        Me.rb1o.TabIndex = 0
        Me.rb1o.TabStop = True
        Me.rb1o.Text = "Oui"
        Me.rb1o.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(63, 226)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(158, 13)
        Me.Label29.TabIndex = 30
        Me.Label29.Text = "Balances (trésorerie et comptes)"
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(35, 218)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(16, 25)
        Me.Label30.TabIndex = 29
        Me.Label30.Text = "•"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(63, 201)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(121, 13)
        Me.Label27.TabIndex = 28
        Me.Label27.Text = "Déclaration fiscale 2035"
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(35, 193)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(16, 25)
        Me.Label28.TabIndex = 27
        Me.Label28.Text = "•"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(63, 176)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(98, 13)
        Me.Label24.TabIndex = 26
        Me.Label24.Text = "Livres des comptes"
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(35, 168)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(16, 25)
        Me.Label26.TabIndex = 25
        Me.Label26.Text = "•"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(63, 151)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(154, 13)
        Me.Label22.TabIndex = 24
        Me.Label22.Text = "Livres de caisse et de banques"
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(35, 143)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(16, 25)
        Me.Label23.TabIndex = 23
        Me.Label23.Text = "•"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(63, 126)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(182, 13)
        Me.Label21.TabIndex = 22
        Me.Label21.Text = "Journaux de dépenses et de recettes"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(35, 118)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(16, 25)
        Me.Label20.TabIndex = 21
        Me.Label20.Text = "•"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(32, 99)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(290, 13)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Veuillez confirmer que vous avez imprimé les états suivants :"
        '
        'MyPanel7
        '
        Me.MyPanel7.agBorderStyle3D = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.MyPanel7.agRoundCornerRadius = 0
        Me.MyPanel7.Controls.Add(Me.Label25)
        Me.MyPanel7.Location = New System.Drawing.Point(2, 17)
        Me.MyPanel7.Name = "MyPanel7"
        Me.MyPanel7.Size = New System.Drawing.Size(418, 70)
        Me.MyPanel7.TabIndex = 2
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(27, 12)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(367, 45)
        Me.Label25.TabIndex = 19
        Me.Label25.Text = "Certains états doivent être impérativement imprimés AVANT la clôture annuelle car " & _
    "les données nécessaires pour leur édition sont effacées au moment de la clôture."
        '
        'MyPanel5
        '
        Me.MyPanel5.Controls.Add(Me.pnlbak)
        Me.MyPanel5.Controls.Add(Me.Label33)
        Me.MyPanel5.Controls.Add(Me.MyPanel11)
        Me.MyPanel5.Location = New System.Drawing.Point(464, 544)
        Me.MyPanel5.Name = "MyPanel5"
        Me.MyPanel5.Size = New System.Drawing.Size(422, 255)
        Me.MyPanel5.TabIndex = 4
        Me.MyPanel5.Visible = False
        '
        'pnlbak
        '
        Me.pnlbak.Controls.Add(Me.rbbakn)
        Me.pnlbak.Controls.Add(Me.rbbako)
        Me.pnlbak.Location = New System.Drawing.Point(270, 188)
        Me.pnlbak.Name = "pnlbak"
        Me.pnlbak.Size = New System.Drawing.Size(103, 17)
        Me.pnlbak.TabIndex = 0
        '
        'rbbakn
        '
        Me.rbbakn.AutoSize = True
        Me.rbbakn.Location = New System.Drawing.Point(55, 0)
        Me.rbbakn.Name = "rbbakn"
        Me.rbbakn.Size = New System.Drawing.Size(45, 17)
        Me.rbbakn.TabIndex = 1
        Me.rbbakn.TabStop = True
        Me.rbbakn.Text = "Non"
        Me.rbbakn.UseVisualStyleBackColor = True
        '
        'rbbako
        '
        Me.rbbako.AutoSize = True
        Me.rbbako.Location = New System.Drawing.Point(3, 0)
        Me.rbbako.Name = "rbbako"
        Me.rbbako.Size = New System.Drawing.Size(41, 17)
        Me.rbbako.TabIndex = 0
        Me.rbbako.TabStop = True
        Me.rbbako.Text = "Oui"
        Me.rbbako.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(55, 188)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(159, 13)
        Me.Label33.TabIndex = 37
        Me.Label33.Text = "Sauvegarder l'exercice clôturé ?"
        '
        'MyPanel11
        '
        Me.MyPanel11.agBorderStyle3D = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.MyPanel11.agRoundCornerRadius = 0
        Me.MyPanel11.Controls.Add(Me.Label5)
        Me.MyPanel11.Controls.Add(Me.Label34)
        Me.MyPanel11.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel11.Name = "MyPanel11"
        Me.MyPanel11.Size = New System.Drawing.Size(418, 140)
        Me.MyPanel11.TabIndex = 36
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(13, 13)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "5"
        Me.Label5.Visible = False
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(11, 22)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(398, 99)
        Me.Label34.TabIndex = 19
        Me.Label34.Text = resources.GetString("Label34.Text")
        '
        'btnAnnuler
        '
        Me.btnAnnuler.Location = New System.Drawing.Point(340, 314)
        Me.btnAnnuler.Name = "btnAnnuler"
        Me.btnAnnuler.Size = New System.Drawing.Size(94, 23)
        Me.btnAnnuler.TabIndex = 8
        Me.btnAnnuler.Text = "&Quitter (Echap)"
        Me.ToolTip1.SetToolTip(Me.btnAnnuler, "Interrompt le processus de reconstitution du fichier patient")
        Me.btnAnnuler.UseVisualStyleBackColor = True
        '
        'btnPrec
        '
        Me.btnPrec.Location = New System.Drawing.Point(12, 314)
        Me.btnPrec.Name = "btnPrec"
        Me.btnPrec.Size = New System.Drawing.Size(96, 23)
        Me.btnPrec.TabIndex = 7
        Me.btnPrec.Text = "<< &Précédent"
        Me.ToolTip1.SetToolTip(Me.btnPrec, "Revient à l'étape précédente")
        Me.btnPrec.UseVisualStyleBackColor = True
        '
        'btnSuiv
        '
        Me.btnSuiv.Location = New System.Drawing.Point(114, 314)
        Me.btnSuiv.Name = "btnSuiv"
        Me.btnSuiv.Size = New System.Drawing.Size(96, 23)
        Me.btnSuiv.TabIndex = 6
        Me.btnSuiv.Text = "&Suivant >>"
        Me.ToolTip1.SetToolTip(Me.btnSuiv, "Passe à l'étape suivante")
        Me.btnSuiv.UseVisualStyleBackColor = True
        '
        'btnCloture
        '
        Me.btnCloture.Location = New System.Drawing.Point(216, 314)
        Me.btnCloture.Name = "btnCloture"
        Me.btnCloture.Size = New System.Drawing.Size(118, 23)
        Me.btnCloture.TabIndex = 5
        Me.btnCloture.Text = "Lancer la &clôture"
        Me.ToolTip1.SetToolTip(Me.btnCloture, "Lance le traitement de clôture " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(ce traitement ne pourra pas être interrompu)")
        Me.btnCloture.UseVisualStyleBackColor = True
        Me.btnCloture.Visible = False
        '
        'MyPanel3
        '
        Me.MyPanel3.Controls.Add(Me.Label31)
        Me.MyPanel3.Controls.Add(Me.Label3)
        Me.MyPanel3.Controls.Add(Me.MyPanel9)
        Me.MyPanel3.Controls.Add(Me.MyPanel8)
        Me.MyPanel3.Location = New System.Drawing.Point(464, 283)
        Me.MyPanel3.Name = "MyPanel3"
        Me.MyPanel3.Size = New System.Drawing.Size(422, 255)
        Me.MyPanel3.TabIndex = 2
        Me.MyPanel3.Visible = False
        '
        'Label31
        '
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label31.Location = New System.Drawing.Point(323, 94)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(66, 15)
        Me.Label31.TabIndex = 7
        Me.Label31.Text = "Conserver ?"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Location = New System.Drawing.Point(212, 94)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 15)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Non pointées"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'MyPanel9
        '
        Me.MyPanel9.agBorderStyle3D = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.MyPanel9.agRoundCornerRadius = 0
        Me.MyPanel9.Controls.Add(Me.np7)
        Me.MyPanel9.Controls.Add(Me.np6)
        Me.MyPanel9.Controls.Add(Me.np5)
        Me.MyPanel9.Controls.Add(Me.np4)
        Me.MyPanel9.Controls.Add(Me.np3)
        Me.MyPanel9.Controls.Add(Me.np2)
        Me.MyPanel9.Controls.Add(Me.np1)
        Me.MyPanel9.Controls.Add(Me.np0)
        Me.MyPanel9.Controls.Add(Me.pnlctp5)
        Me.MyPanel9.Controls.Add(Me.pnlctp7)
        Me.MyPanel9.Controls.Add(Me.pnlctp4)
        Me.MyPanel9.Controls.Add(Me.pnlctp2)
        Me.MyPanel9.Controls.Add(Me.pnlctp6)
        Me.MyPanel9.Controls.Add(Me.pnlctp3)
        Me.MyPanel9.Controls.Add(Me.pnlctp1)
        Me.MyPanel9.Controls.Add(Me.pnlctp0)
        Me.MyPanel9.Controls.Add(Me.ctp7)
        Me.MyPanel9.Controls.Add(Me.ctp6)
        Me.MyPanel9.Controls.Add(Me.ctp5)
        Me.MyPanel9.Controls.Add(Me.ctp4)
        Me.MyPanel9.Controls.Add(Me.ctp3)
        Me.MyPanel9.Controls.Add(Me.ctp2)
        Me.MyPanel9.Controls.Add(Me.ctp1)
        Me.MyPanel9.Controls.Add(Me.ctp0)
        Me.MyPanel9.Location = New System.Drawing.Point(0, 101)
        Me.MyPanel9.Name = "MyPanel9"
        Me.MyPanel9.Size = New System.Drawing.Size(418, 154)
        Me.MyPanel9.TabIndex = 5
        '
        'np7
        '
        Me.np7.Location = New System.Drawing.Point(230, 131)
        Me.np7.Name = "np7"
        Me.np7.Size = New System.Drawing.Size(50, 13)
        Me.np7.TabIndex = 67
        Me.np7.Text = "0"
        Me.np7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'np6
        '
        Me.np6.Location = New System.Drawing.Point(230, 114)
        Me.np6.Name = "np6"
        Me.np6.Size = New System.Drawing.Size(50, 13)
        Me.np6.TabIndex = 66
        Me.np6.Text = "0"
        Me.np6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'np5
        '
        Me.np5.Location = New System.Drawing.Point(230, 97)
        Me.np5.Name = "np5"
        Me.np5.Size = New System.Drawing.Size(50, 13)
        Me.np5.TabIndex = 65
        Me.np5.Text = "0"
        Me.np5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'np4
        '
        Me.np4.Location = New System.Drawing.Point(230, 82)
        Me.np4.Name = "np4"
        Me.np4.Size = New System.Drawing.Size(50, 13)
        Me.np4.TabIndex = 64
        Me.np4.Text = "0"
        Me.np4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'np3
        '
        Me.np3.Location = New System.Drawing.Point(230, 63)
        Me.np3.Name = "np3"
        Me.np3.Size = New System.Drawing.Size(50, 13)
        Me.np3.TabIndex = 63
        Me.np3.Text = "0"
        Me.np3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'np2
        '
        Me.np2.Location = New System.Drawing.Point(230, 46)
        Me.np2.Name = "np2"
        Me.np2.Size = New System.Drawing.Size(50, 13)
        Me.np2.TabIndex = 62
        Me.np2.Text = "0"
        Me.np2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'np1
        '
        Me.np1.Location = New System.Drawing.Point(230, 29)
        Me.np1.Name = "np1"
        Me.np1.Size = New System.Drawing.Size(50, 13)
        Me.np1.TabIndex = 61
        Me.np1.Text = "0"
        Me.np1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'np0
        '
        Me.np0.Location = New System.Drawing.Point(230, 12)
        Me.np0.Name = "np0"
        Me.np0.Size = New System.Drawing.Size(50, 13)
        Me.np0.TabIndex = 60
        Me.np0.Text = "0"
        Me.np0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlctp5
        '
        Me.pnlctp5.Controls.Add(Me.rbRAP5n)
        Me.pnlctp5.Controls.Add(Me.rbRAP5o)
        Me.pnlctp5.Location = New System.Drawing.Point(297, 95)
        Me.pnlctp5.Name = "pnlctp5"
        Me.pnlctp5.Size = New System.Drawing.Size(103, 17)
        Me.pnlctp5.TabIndex = 5
        '
        'rbRAP5n
        '
        Me.rbRAP5n.AutoSize = True
        Me.rbRAP5n.Location = New System.Drawing.Point(55, 0)
        Me.rbRAP5n.Name = "rbRAP5n"
        Me.rbRAP5n.Size = New System.Drawing.Size(45, 17)
        Me.rbRAP5n.TabIndex = 1
        Me.rbRAP5n.TabStop = True
        Me.rbRAP5n.Text = "Non"
        Me.rbRAP5n.UseVisualStyleBackColor = True
        '
        'rbRAP5o
        '
        Me.rbRAP5o.AutoSize = True
        Me.rbRAP5o.Checked = True
        Me.rbRAP5o.Location = New System.Drawing.Point(8, 0)
        Me.rbRAP5o.Name = "rbRAP5o"
        Me.rbRAP5o.Size = New System.Drawing.Size(41, 17)
        Me.rbRAP5o.TabIndex = 0
        Me.rbRAP5o.TabStop = True
        Me.rbRAP5o.Text = "Oui"
        Me.rbRAP5o.UseVisualStyleBackColor = True
        '
        'pnlctp7
        '
        Me.pnlctp7.Controls.Add(Me.rbRAP7n)
        Me.pnlctp7.Controls.Add(Me.rbRAP7o)
        Me.pnlctp7.Location = New System.Drawing.Point(297, 129)
        Me.pnlctp7.Name = "pnlctp7"
        Me.pnlctp7.Size = New System.Drawing.Size(103, 17)
        Me.pnlctp7.TabIndex = 7
        '
        'rbRAP7n
        '
        Me.rbRAP7n.AutoSize = True
        Me.rbRAP7n.Location = New System.Drawing.Point(55, 0)
        Me.rbRAP7n.Name = "rbRAP7n"
        Me.rbRAP7n.Size = New System.Drawing.Size(45, 17)
        Me.rbRAP7n.TabIndex = 1
        Me.rbRAP7n.TabStop = True
        Me.rbRAP7n.Text = "Non"
        Me.rbRAP7n.UseVisualStyleBackColor = True
        '
        'rbRAP7o
        '
        Me.rbRAP7o.AutoSize = True
        Me.rbRAP7o.Checked = True
        Me.rbRAP7o.Location = New System.Drawing.Point(8, 0)
        Me.rbRAP7o.Name = "rbRAP7o"
        Me.rbRAP7o.Size = New System.Drawing.Size(41, 17)
        Me.rbRAP7o.TabIndex = 0
        Me.rbRAP7o.TabStop = True
        Me.rbRAP7o.Text = "Oui"
        Me.rbRAP7o.UseVisualStyleBackColor = True
        '
        'pnlctp4
        '
        Me.pnlctp4.Controls.Add(Me.rbRAP4n)
        Me.pnlctp4.Controls.Add(Me.rbRAP4o)
        Me.pnlctp4.Location = New System.Drawing.Point(297, 78)
        Me.pnlctp4.Name = "pnlctp4"
        Me.pnlctp4.Size = New System.Drawing.Size(103, 17)
        Me.pnlctp4.TabIndex = 4
        '
        'rbRAP4n
        '
        Me.rbRAP4n.AutoSize = True
        Me.rbRAP4n.Location = New System.Drawing.Point(55, 0)
        Me.rbRAP4n.Name = "rbRAP4n"
        Me.rbRAP4n.Size = New System.Drawing.Size(45, 17)
        Me.rbRAP4n.TabIndex = 1
        Me.rbRAP4n.TabStop = True
        Me.rbRAP4n.Text = "Non"
        Me.rbRAP4n.UseVisualStyleBackColor = True
        '
        'rbRAP4o
        '
        Me.rbRAP4o.AutoSize = True
        Me.rbRAP4o.Checked = True
        Me.rbRAP4o.Location = New System.Drawing.Point(8, 0)
        Me.rbRAP4o.Name = "rbRAP4o"
        Me.rbRAP4o.Size = New System.Drawing.Size(41, 17)
        Me.rbRAP4o.TabIndex = 0
        Me.rbRAP4o.TabStop = True
        Me.rbRAP4o.Text = "Oui"
        Me.rbRAP4o.UseVisualStyleBackColor = True
        '
        'pnlctp2
        '
        Me.pnlctp2.Controls.Add(Me.rbRAP2n)
        Me.pnlctp2.Controls.Add(Me.rbRAP2o)
        Me.pnlctp2.Location = New System.Drawing.Point(297, 44)
        Me.pnlctp2.Name = "pnlctp2"
        Me.pnlctp2.Size = New System.Drawing.Size(103, 17)
        Me.pnlctp2.TabIndex = 2
        '
        'rbRAP2n
        '
        Me.rbRAP2n.AutoSize = True
        Me.rbRAP2n.Location = New System.Drawing.Point(55, 0)
        Me.rbRAP2n.Name = "rbRAP2n"
        Me.rbRAP2n.Size = New System.Drawing.Size(45, 17)
        Me.rbRAP2n.TabIndex = 1
        Me.rbRAP2n.TabStop = True
        Me.rbRAP2n.Text = "Non"
        Me.rbRAP2n.UseVisualStyleBackColor = True
        '
        'rbRAP2o
        '
        Me.rbRAP2o.AutoSize = True
        Me.rbRAP2o.Checked = True
        Me.rbRAP2o.Location = New System.Drawing.Point(8, 0)
        Me.rbRAP2o.Name = "rbRAP2o"
        Me.rbRAP2o.Size = New System.Drawing.Size(41, 17)
        Me.rbRAP2o.TabIndex = 0
        Me.rbRAP2o.TabStop = True
        Me.rbRAP2o.Text = "Oui"
        Me.rbRAP2o.UseVisualStyleBackColor = True
        '
        'pnlctp6
        '
        Me.pnlctp6.Controls.Add(Me.rbRAP6n)
        Me.pnlctp6.Controls.Add(Me.rbRAP6o)
        Me.pnlctp6.Location = New System.Drawing.Point(297, 112)
        Me.pnlctp6.Name = "pnlctp6"
        Me.pnlctp6.Size = New System.Drawing.Size(103, 17)
        Me.pnlctp6.TabIndex = 6
        '
        'rbRAP6n
        '
        Me.rbRAP6n.AutoSize = True
        Me.rbRAP6n.Location = New System.Drawing.Point(55, 0)
        Me.rbRAP6n.Name = "rbRAP6n"
        Me.rbRAP6n.Size = New System.Drawing.Size(45, 17)
        Me.rbRAP6n.TabIndex = 1
        Me.rbRAP6n.TabStop = True
        Me.rbRAP6n.Text = "Non"
        Me.rbRAP6n.UseVisualStyleBackColor = True
        '
        'rbRAP6o
        '
        Me.rbRAP6o.AutoSize = True
        Me.rbRAP6o.Checked = True
        Me.rbRAP6o.Location = New System.Drawing.Point(8, 0)
        Me.rbRAP6o.Name = "rbRAP6o"
        Me.rbRAP6o.Size = New System.Drawing.Size(41, 17)
        Me.rbRAP6o.TabIndex = 0
        Me.rbRAP6o.TabStop = True
        Me.rbRAP6o.Text = "Oui"
        Me.rbRAP6o.UseVisualStyleBackColor = True
        '
        'pnlctp3
        '
        Me.pnlctp3.Controls.Add(Me.rbRAP3n)
        Me.pnlctp3.Controls.Add(Me.rbRAP3o)
        Me.pnlctp3.Location = New System.Drawing.Point(297, 61)
        Me.pnlctp3.Name = "pnlctp3"
        Me.pnlctp3.Size = New System.Drawing.Size(103, 17)
        Me.pnlctp3.TabIndex = 3
        '
        'rbRAP3n
        '
        Me.rbRAP3n.AutoSize = True
        Me.rbRAP3n.Location = New System.Drawing.Point(55, 0)
        Me.rbRAP3n.Name = "rbRAP3n"
        Me.rbRAP3n.Size = New System.Drawing.Size(45, 17)
        Me.rbRAP3n.TabIndex = 1
        Me.rbRAP3n.TabStop = True
        Me.rbRAP3n.Text = "Non"
        Me.rbRAP3n.UseVisualStyleBackColor = True
        '
        'rbRAP3o
        '
        Me.rbRAP3o.AutoSize = True
        Me.rbRAP3o.Checked = True
        Me.rbRAP3o.Location = New System.Drawing.Point(8, -1)
        Me.rbRAP3o.Name = "rbRAP3o"
        Me.rbRAP3o.Size = New System.Drawing.Size(41, 17)
        Me.rbRAP3o.TabIndex = 0
        Me.rbRAP3o.TabStop = True
        Me.rbRAP3o.Text = "Oui"
        Me.rbRAP3o.UseVisualStyleBackColor = True
        '
        'pnlctp1
        '
        Me.pnlctp1.Controls.Add(Me.rbRAP1n)
        Me.pnlctp1.Controls.Add(Me.rbRAP1o)
        Me.pnlctp1.Location = New System.Drawing.Point(297, 27)
        Me.pnlctp1.Name = "pnlctp1"
        Me.pnlctp1.Size = New System.Drawing.Size(103, 17)
        Me.pnlctp1.TabIndex = 1
        '
        'rbRAP1n
        '
        Me.rbRAP1n.AutoSize = True
        Me.rbRAP1n.Location = New System.Drawing.Point(55, 0)
        Me.rbRAP1n.Name = "rbRAP1n"
        Me.rbRAP1n.Size = New System.Drawing.Size(45, 17)
        Me.rbRAP1n.TabIndex = 1
        Me.rbRAP1n.TabStop = True
        Me.rbRAP1n.Text = "Non"
        Me.rbRAP1n.UseVisualStyleBackColor = True
        '
        'rbRAP1o
        '
        Me.rbRAP1o.AutoSize = True
        Me.rbRAP1o.Checked = True
        Me.rbRAP1o.Location = New System.Drawing.Point(8, 0)
        Me.rbRAP1o.Name = "rbRAP1o"
        Me.rbRAP1o.Size = New System.Drawing.Size(41, 17)
        Me.rbRAP1o.TabIndex = 0
        Me.rbRAP1o.TabStop = True
        Me.rbRAP1o.Text = "Oui"
        Me.rbRAP1o.UseVisualStyleBackColor = True
        '
        'pnlctp0
        '
        Me.pnlctp0.Controls.Add(Me.rbRAP0n)
        Me.pnlctp0.Controls.Add(Me.rbRAP0o)
        Me.pnlctp0.Location = New System.Drawing.Point(297, 10)
        Me.pnlctp0.Name = "pnlctp0"
        Me.pnlctp0.Size = New System.Drawing.Size(103, 17)
        Me.pnlctp0.TabIndex = 0
        '
        'rbRAP0n
        '
        Me.rbRAP0n.AutoSize = True
        Me.rbRAP0n.Location = New System.Drawing.Point(55, 0)
        Me.rbRAP0n.Name = "rbRAP0n"
        Me.rbRAP0n.Size = New System.Drawing.Size(45, 17)
        Me.rbRAP0n.TabIndex = 1
        Me.rbRAP0n.TabStop = True
        Me.rbRAP0n.Text = "Non"
        Me.rbRAP0n.UseVisualStyleBackColor = True
        '
        'rbRAP0o
        '
        Me.rbRAP0o.AutoSize = True
        Me.rbRAP0o.Checked = True
        Me.rbRAP0o.Location = New System.Drawing.Point(8, 0)
        Me.rbRAP0o.Name = "rbRAP0o"
        Me.rbRAP0o.Size = New System.Drawing.Size(41, 17)
        Me.rbRAP0o.TabIndex = 0
        Me.rbRAP0o.TabStop = True
        Me.rbRAP0o.Text = "Oui"
        Me.rbRAP0o.UseVisualStyleBackColor = True
        '
        'ctp7
        '
        Me.ctp7.AutoSize = True
        Me.ctp7.Location = New System.Drawing.Point(13, 133)
        Me.ctp7.Name = "ctp7"
        Me.ctp7.Size = New System.Drawing.Size(16, 13)
        Me.ctp7.TabIndex = 51
        Me.ctp7.Text = "0 "
        '
        'ctp6
        '
        Me.ctp6.AutoSize = True
        Me.ctp6.Location = New System.Drawing.Point(13, 116)
        Me.ctp6.Name = "ctp6"
        Me.ctp6.Size = New System.Drawing.Size(16, 13)
        Me.ctp6.TabIndex = 50
        Me.ctp6.Text = "0 "
        '
        'ctp5
        '
        Me.ctp5.AutoSize = True
        Me.ctp5.Location = New System.Drawing.Point(13, 99)
        Me.ctp5.Name = "ctp5"
        Me.ctp5.Size = New System.Drawing.Size(16, 13)
        Me.ctp5.TabIndex = 49
        Me.ctp5.Text = "0 "
        '
        'ctp4
        '
        Me.ctp4.AutoSize = True
        Me.ctp4.Location = New System.Drawing.Point(13, 82)
        Me.ctp4.Name = "ctp4"
        Me.ctp4.Size = New System.Drawing.Size(16, 13)
        Me.ctp4.TabIndex = 48
        Me.ctp4.Text = "0 "
        '
        'ctp3
        '
        Me.ctp3.AutoSize = True
        Me.ctp3.Location = New System.Drawing.Point(13, 65)
        Me.ctp3.Name = "ctp3"
        Me.ctp3.Size = New System.Drawing.Size(16, 13)
        Me.ctp3.TabIndex = 47
        Me.ctp3.Text = "0 "
        '
        'ctp2
        '
        Me.ctp2.AutoSize = True
        Me.ctp2.Location = New System.Drawing.Point(13, 48)
        Me.ctp2.Name = "ctp2"
        Me.ctp2.Size = New System.Drawing.Size(16, 13)
        Me.ctp2.TabIndex = 46
        Me.ctp2.Text = "0 "
        '
        'ctp1
        '
        Me.ctp1.AutoSize = True
        Me.ctp1.Location = New System.Drawing.Point(13, 31)
        Me.ctp1.Name = "ctp1"
        Me.ctp1.Size = New System.Drawing.Size(16, 13)
        Me.ctp1.TabIndex = 45
        Me.ctp1.Text = "0 "
        '
        'ctp0
        '
        Me.ctp0.AutoSize = True
        Me.ctp0.Location = New System.Drawing.Point(13, 14)
        Me.ctp0.Name = "ctp0"
        Me.ctp0.Size = New System.Drawing.Size(16, 13)
        Me.ctp0.TabIndex = 43
        Me.ctp0.Text = "0 "
        '
        'MyPanel8
        '
        Me.MyPanel8.agBorderStyle3D = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.MyPanel8.agRoundCornerRadius = 0
        Me.MyPanel8.Controls.Add(Me.Label38)
        Me.MyPanel8.Controls.Add(Me.Label2)
        Me.MyPanel8.Location = New System.Drawing.Point(1, 0)
        Me.MyPanel8.Name = "MyPanel8"
        Me.MyPanel8.Size = New System.Drawing.Size(418, 89)
        Me.MyPanel8.TabIndex = 0
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(3, 6)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(13, 13)
        Me.Label38.TabIndex = 36
        Me.Label38.Text = "3"
        Me.Label38.Visible = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(398, 78)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = resources.GetString("Label2.Text")
        '
        'MyPanel4
        '
        Me.MyPanel4.Controls.Add(Me.pnlarc)
        Me.MyPanel4.Controls.Add(Me.Label32)
        Me.MyPanel4.Controls.Add(Me.MyPanel10)
        Me.MyPanel4.Location = New System.Drawing.Point(15, 356)
        Me.MyPanel4.Name = "MyPanel4"
        Me.MyPanel4.Size = New System.Drawing.Size(419, 255)
        Me.MyPanel4.TabIndex = 3
        Me.MyPanel4.Visible = False
        '
        'pnlarc
        '
        Me.pnlarc.Controls.Add(Me.arcn)
        Me.pnlarc.Controls.Add(Me.arco)
        Me.pnlarc.Location = New System.Drawing.Point(271, 188)
        Me.pnlarc.Name = "pnlarc"
        Me.pnlarc.Size = New System.Drawing.Size(103, 17)
        Me.pnlarc.TabIndex = 0
        '
        'arcn
        '
        Me.arcn.AutoSize = True
        Me.arcn.Location = New System.Drawing.Point(55, 0)
        Me.arcn.Name = "arcn"
        Me.arcn.Size = New System.Drawing.Size(45, 17)
        Me.arcn.TabIndex = 1
        Me.arcn.TabStop = True
        Me.arcn.Text = "Non"
        Me.arcn.UseVisualStyleBackColor = True
        '
        'arco
        '
        Me.arco.AutoSize = True
        Me.arco.Checked = True
        Me.arco.Location = New System.Drawing.Point(3, 0)
        Me.arco.Name = "arco"
        Me.arco.Size = New System.Drawing.Size(41, 17)
        Me.arco.TabIndex = 0
        Me.arco.TabStop = True
        Me.arco.Text = "Oui"
        Me.arco.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(56, 188)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(137, 13)
        Me.Label32.TabIndex = 34
        Me.Label32.Text = "Archiver l'exercice clôturé ?"
        '
        'MyPanel10
        '
        Me.MyPanel10.agBorderStyle3D = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.MyPanel10.agRoundCornerRadius = 0
        Me.MyPanel10.Controls.Add(Me.Label36)
        Me.MyPanel10.Controls.Add(Me.Label4)
        Me.MyPanel10.Location = New System.Drawing.Point(3, 3)
        Me.MyPanel10.Name = "MyPanel10"
        Me.MyPanel10.Size = New System.Drawing.Size(418, 140)
        Me.MyPanel10.TabIndex = 4
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(0, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(13, 13)
        Me.Label36.TabIndex = 36
        Me.Label36.Text = "4"
        Me.Label36.Visible = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(11, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(398, 99)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = resources.GetString("Label4.Text")
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblExercice)
        Me.Panel1.Controls.Add(Me.MyPanel6)
        Me.Panel1.Location = New System.Drawing.Point(12, 38)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(422, 255)
        Me.Panel1.TabIndex = 0
        '
        'lblExercice
        '
        Me.lblExercice.ForeColor = System.Drawing.Color.Red
        Me.lblExercice.Location = New System.Drawing.Point(3, 228)
        Me.lblExercice.Name = "lblExercice"
        Me.lblExercice.Size = New System.Drawing.Size(416, 23)
        Me.lblExercice.TabIndex = 1
        Me.lblExercice.Text = "Clôture demandée pour l'exercice "
        Me.lblExercice.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MyPanel6
        '
        Me.MyPanel6.agBorderStyle3D = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.MyPanel6.agRoundCornerRadius = 0
        Me.MyPanel6.Controls.Add(Me.Label35)
        Me.MyPanel6.Controls.Add(Me.Label13)
        Me.MyPanel6.Controls.Add(Me.Label14)
        Me.MyPanel6.Controls.Add(Me.Label15)
        Me.MyPanel6.Controls.Add(Me.Label16)
        Me.MyPanel6.Controls.Add(Me.Label17)
        Me.MyPanel6.Controls.Add(Me.Label18)
        Me.MyPanel6.Controls.Add(Me.Label19)
        Me.MyPanel6.Location = New System.Drawing.Point(1, 0)
        Me.MyPanel6.Name = "MyPanel6"
        Me.MyPanel6.Size = New System.Drawing.Size(418, 221)
        Me.MyPanel6.TabIndex = 1
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(2, 3)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(13, 13)
        Me.Label35.TabIndex = 26
        Me.Label35.Text = "1"
        Me.Label35.Visible = False
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(35, 102)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(16, 25)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "•"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(35, 43)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(16, 25)
        Me.Label14.TabIndex = 24
        Me.Label14.Text = "•"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(59, 172)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(324, 45)
        Me.Label15.TabIndex = 23
        Me.Label15.Text = "REMARQUE : Les fiches d'immobilisation et les tiers-payant non réglés ne sont jam" & _
    "ais clôturés. Ils seront transférés tels quels dans le nouvel  exercice."
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(59, 106)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(324, 64)
        Me.Label16.TabIndex = 22
        Me.Label16.Text = resources.GetString("Label16.Text")
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(59, 51)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(324, 45)
        Me.Label17.TabIndex = 21
        Me.Label17.Text = "ÉLIMINATION DÉFINITIVE dans le nouvel exercice de toutes les écritures comptables" & _
    " et fiscales de l'exercice à clôturer (ainsi que des éventuels exercices antérieu" & _
    "rs non clôturés)."
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(35, 3)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(16, 25)
        Me.Label18.TabIndex = 20
        Me.Label18.Text = "•"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(59, 12)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(324, 45)
        Me.Label19.TabIndex = 19
        Me.Label19.Text = "MISE-À-JOUR DES SOLDES des comptes de trésorerie et des comptes patrimoniaux au d" & _
    "ébut du nouvel exercice."
        '
        'frmCloture
        '
        Me.ClientSize = New System.Drawing.Size(1231, 824)
        Me.Controls.Add(Me.MyPanel4)
        Me.Controls.Add(Me.MyPanel3)
        Me.Controls.Add(Me.MyPanel5)
        Me.Controls.Add(Me.MyPanel2)
        Me.Controls.Add(Me.btnCloture)
        Me.Controls.Add(Me.btnSuiv)
        Me.Controls.Add(Me.btnPrec)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MyPanel1)
        Me.Controls.Add(Me.btnAnnuler)
        Me.HelpProvider1.SetHelpKeyword(Me, "Clôture annuelle")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.KeyPreview = True
        Me.Name = "frmCloture"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " "
        Me.Controls.SetChildIndex(Me.btnAnnuler, 0)
        Me.Controls.SetChildIndex(Me.MyPanel1, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.btnPrec, 0)
        Me.Controls.SetChildIndex(Me.btnSuiv, 0)
        Me.Controls.SetChildIndex(Me.btnCloture, 0)
        Me.Controls.SetChildIndex(Me.MyPanel2, 0)
        Me.Controls.SetChildIndex(Me.MyPanel5, 0)
        Me.Controls.SetChildIndex(Me.MyPanel3, 0)
        Me.Controls.SetChildIndex(Me.MyPanel4, 0)
        Me.MyPanel1.ResumeLayout(False)
        Me.MyPanel2.ResumeLayout(False)
        Me.MyPanel2.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.MyPanel7.ResumeLayout(False)
        Me.MyPanel5.ResumeLayout(False)
        Me.MyPanel5.PerformLayout()
        Me.pnlbak.ResumeLayout(False)
        Me.pnlbak.PerformLayout()
        Me.MyPanel11.ResumeLayout(False)
        Me.MyPanel11.PerformLayout()
        Me.MyPanel3.ResumeLayout(False)
        Me.MyPanel9.ResumeLayout(False)
        Me.MyPanel9.PerformLayout()
        Me.pnlctp5.ResumeLayout(False)
        Me.pnlctp5.PerformLayout()
        Me.pnlctp7.ResumeLayout(False)
        Me.pnlctp7.PerformLayout()
        Me.pnlctp4.ResumeLayout(False)
        Me.pnlctp4.PerformLayout()
        Me.pnlctp2.ResumeLayout(False)
        Me.pnlctp2.PerformLayout()
        Me.pnlctp6.ResumeLayout(False)
        Me.pnlctp6.PerformLayout()
        Me.pnlctp3.ResumeLayout(False)
        Me.pnlctp3.PerformLayout()
        Me.pnlctp1.ResumeLayout(False)
        Me.pnlctp1.PerformLayout()
        Me.pnlctp0.ResumeLayout(False)
        Me.pnlctp0.PerformLayout()
        Me.MyPanel8.ResumeLayout(False)
        Me.MyPanel8.PerformLayout()
        Me.MyPanel4.ResumeLayout(False)
        Me.MyPanel4.PerformLayout()
        Me.pnlarc.ResumeLayout(False)
        Me.pnlarc.PerformLayout()
        Me.MyPanel10.ResumeLayout(False)
        Me.MyPanel10.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.MyPanel6.ResumeLayout(False)
        Me.MyPanel6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MyPanel1 As System.Windows.Forms.Panel
    Friend WithEvents MyPanel2 As System.Windows.Forms.Panel
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents MyPanel3 As System.Windows.Forms.Panel
    Friend WithEvents btnAnnuler As Valreren.Skin1.myButton
    Friend WithEvents btnPrec As Valreren.Skin1.myButton
    Friend WithEvents btnSuiv As Valreren.Skin1.myButton
    Friend WithEvents MyPanel4 As System.Windows.Forms.Panel
    Friend WithEvents MyPanel5 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents MyPanel6 As Valreren.Skin1.myPanel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lblExercice As System.Windows.Forms.Label
    Friend WithEvents MyPanel7 As Valreren.Skin1.myPanel
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents rb5n As Valreren.Skin1.myRadioButton
    Friend WithEvents rb5o As Valreren.Skin1.myRadioButton
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents rb4n As Valreren.Skin1.myRadioButton
    Friend WithEvents rb4o As Valreren.Skin1.myRadioButton
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents rb3n As Valreren.Skin1.myRadioButton
    Friend WithEvents rb3o As Valreren.Skin1.myRadioButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents rb2n As Valreren.Skin1.myRadioButton
    Friend WithEvents rb2o As Valreren.Skin1.myRadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents rb1n As Valreren.Skin1.myRadioButton
    Friend WithEvents rb1o As Valreren.Skin1.myRadioButton
    Friend WithEvents btnCloture As Valreren.Skin1.myButton
    Friend WithEvents MyPanel8 As Valreren.Skin1.myPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents MyPanel9 As Valreren.Skin1.myPanel
    Friend WithEvents ctp7 As System.Windows.Forms.Label
    Friend WithEvents ctp6 As System.Windows.Forms.Label
    Friend WithEvents ctp5 As System.Windows.Forms.Label
    Friend WithEvents ctp4 As System.Windows.Forms.Label
    Friend WithEvents ctp3 As System.Windows.Forms.Label
    Friend WithEvents ctp2 As System.Windows.Forms.Label
    Friend WithEvents ctp1 As System.Windows.Forms.Label
    Friend WithEvents ctp0 As System.Windows.Forms.Label
    Friend WithEvents pnlctp5 As System.Windows.Forms.Panel
    Friend WithEvents rbRAP5n As Valreren.Skin1.myRadioButton
    Friend WithEvents rbRAP5o As Valreren.Skin1.myRadioButton
    Friend WithEvents pnlctp7 As System.Windows.Forms.Panel
    Friend WithEvents rbRAP7n As Valreren.Skin1.myRadioButton
    Friend WithEvents rbRAP7o As Valreren.Skin1.myRadioButton
    Friend WithEvents pnlctp4 As System.Windows.Forms.Panel
    Friend WithEvents rbRAP4n As Valreren.Skin1.myRadioButton
    Friend WithEvents rbRAP4o As Valreren.Skin1.myRadioButton
    Friend WithEvents pnlctp2 As System.Windows.Forms.Panel
    Friend WithEvents rbRAP2n As Valreren.Skin1.myRadioButton
    Friend WithEvents rbRAP2o As Valreren.Skin1.myRadioButton
    Friend WithEvents pnlctp6 As System.Windows.Forms.Panel
    Friend WithEvents rbRAP6n As Valreren.Skin1.myRadioButton
    Friend WithEvents rbRAP6o As Valreren.Skin1.myRadioButton
    Friend WithEvents pnlctp3 As System.Windows.Forms.Panel
    Friend WithEvents rbRAP3n As Valreren.Skin1.myRadioButton
    Friend WithEvents rbRAP3o As Valreren.Skin1.myRadioButton
    Friend WithEvents pnlctp1 As System.Windows.Forms.Panel
    Friend WithEvents rbRAP1n As Valreren.Skin1.myRadioButton
    Friend WithEvents rbRAP1o As Valreren.Skin1.myRadioButton
    Friend WithEvents pnlctp0 As System.Windows.Forms.Panel
    Friend WithEvents rbRAP0n As Valreren.Skin1.myRadioButton
    Friend WithEvents rbRAP0o As Valreren.Skin1.myRadioButton
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents np7 As System.Windows.Forms.Label
    Friend WithEvents np6 As System.Windows.Forms.Label
    Friend WithEvents np5 As System.Windows.Forms.Label
    Friend WithEvents np4 As System.Windows.Forms.Label
    Friend WithEvents np3 As System.Windows.Forms.Label
    Friend WithEvents np2 As System.Windows.Forms.Label
    Friend WithEvents np1 As System.Windows.Forms.Label
    Friend WithEvents np0 As System.Windows.Forms.Label
    Friend WithEvents MyPanel10 As Valreren.Skin1.myPanel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents pnlarc As System.Windows.Forms.Panel
    Friend WithEvents arcn As Valreren.Skin1.myRadioButton
    Friend WithEvents arco As Valreren.Skin1.myRadioButton
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents pnlbak As System.Windows.Forms.Panel
    Friend WithEvents rbbakn As Valreren.Skin1.myRadioButton
    Friend WithEvents rbbako As Valreren.Skin1.myRadioButton
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents MyPanel11 As Valreren.Skin1.myPanel
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
End Class
