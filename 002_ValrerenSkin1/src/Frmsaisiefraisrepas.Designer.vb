<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frmsaisiefraisrepas
    Inherits modTooltipAide

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblExercice = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cCPTREPAS = New Valreren.Skin1.ctrlListe()
        Me.cCPTDEDUCTIBLE = New Valreren.Skin1.ctrlListe()
        Me.grpRepas = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cDAT = New Valreren.Skin1.ctrlDate()
        Me.cMTE = New Valreren.Skin1.ctrlMontant()
        Me.cCTP = New Valreren.Skin1.ctrlCpteTres()
        Me.txtLIB = New System.Windows.Forms.TextBox()
        Me.cAjouter = New Valreren.Skin1.ctrlBoutonEncadre()
        Me.lblCumul = New System.Windows.Forms.Label()
        Me.cGenerer = New Valreren.Skin1.ctrlBoutonEncadre()
        Me.CtrlExit1 = New Valreren.Skin1.ctrlExit()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grpRepas.SuspendLayout()
        Me.SuspendLayout()
        '
        'Comptes
        '
        Me.lblExercice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblExercice.Location = New System.Drawing.Point(12, 40)
        Me.lblExercice.Name = "lblExercice"
        Me.lblExercice.Size = New System.Drawing.Size(300, 20)
        Me.Label1.Location = New System.Drawing.Point(12, 68)
        Me.Label1.Size = New System.Drawing.Size(185, 20)
        Me.Label1.Text = "Compte des repas (0 %)"
        Me.Label2.Location = New System.Drawing.Point(12, 96)
        Me.Label2.Size = New System.Drawing.Size(185, 20)
        Me.Label2.Text = "Compte de la part déductible (100 %)"
        Me.cCPTREPAS.Location = New System.Drawing.Point(200, 64)
        Me.cCPTREPAS.Name = "cCPTREPAS"
        Me.cCPTREPAS.Size = New System.Drawing.Size(290, 22)
        Me.cCPTREPAS.TabIndex = 1
        Me.cCPTDEDUCTIBLE.Location = New System.Drawing.Point(200, 92)
        Me.cCPTDEDUCTIBLE.Name = "cCPTDEDUCTIBLE"
        Me.cCPTDEDUCTIBLE.Size = New System.Drawing.Size(290, 22)
        Me.cCPTDEDUCTIBLE.TabIndex = 2
        '
        'grpRepas : saisie d'un repas
        '
        Me.grpRepas.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.cDAT, Me.cMTE, Me.cCTP, Me.txtLIB, Me.cAjouter})
        Me.grpRepas.Location = New System.Drawing.Point(12, 124)
        Me.grpRepas.Name = "grpRepas"
        Me.grpRepas.Size = New System.Drawing.Size(478, 140)
        Me.grpRepas.TabIndex = 3
        Me.grpRepas.TabStop = False
        Me.grpRepas.Text = "Repas"
        Me.Label3.Location = New System.Drawing.Point(10, 24)
        Me.Label3.Size = New System.Drawing.Size(95, 20)
        Me.Label3.Text = "Date"
        Me.Label4.Location = New System.Drawing.Point(10, 52)
        Me.Label4.Size = New System.Drawing.Size(95, 20)
        Me.Label4.Text = "Prix du repas"
        Me.Label5.Location = New System.Drawing.Point(10, 80)
        Me.Label5.Size = New System.Drawing.Size(95, 20)
        Me.Label5.Text = "Payé par le compte"
        Me.Label6.Location = New System.Drawing.Point(10, 108)
        Me.Label6.Size = New System.Drawing.Size(95, 20)
        Me.Label6.Text = "Libellé"
        Me.cDAT.Location = New System.Drawing.Point(110, 20)
        Me.cDAT.Name = "cDAT"
        Me.cDAT.Size = New System.Drawing.Size(200, 22)
        Me.cDAT.TabIndex = 0
        Me.cMTE.Location = New System.Drawing.Point(110, 48)
        Me.cMTE.Name = "cMTE"
        Me.cMTE.Size = New System.Drawing.Size(200, 22)
        Me.cMTE.TabIndex = 1
        Me.cCTP.Location = New System.Drawing.Point(110, 76)
        Me.cCTP.Name = "cCTP"
        Me.cCTP.Size = New System.Drawing.Size(220, 22)
        Me.cCTP.TabIndex = 2
        Me.txtLIB.Location = New System.Drawing.Point(110, 106)
        Me.txtLIB.MaxLength = 36
        Me.txtLIB.Name = "txtLIB"
        Me.txtLIB.Size = New System.Drawing.Size(200, 20)
        Me.txtLIB.TabIndex = 3
        Me.txtLIB.Text = "Repas"
        Me.cAjouter.agTexte = "Enregistrer le &repas"
        Me.cAjouter.agTooltipText = "Crée la dépense du repas dans le brouillard"
        Me.cAjouter.Location = New System.Drawing.Point(340, 84)
        Me.cAjouter.Name = "cAjouter"
        Me.cAjouter.Size = New System.Drawing.Size(130, 45)
        Me.cAjouter.TabIndex = 4
        '
        'Cumul, génération et sortie
        '
        Me.lblCumul.Location = New System.Drawing.Point(12, 272)
        Me.lblCumul.Name = "lblCumul"
        Me.lblCumul.Size = New System.Drawing.Size(478, 20)
        Me.cGenerer.agTexte = "&Part déductible de l'exercice..."
        Me.cGenerer.agTooltipText = "Calcule la part déductible des repas et crée ses écritures au 31 décembre"
        Me.cGenerer.Location = New System.Drawing.Point(12, 296)
        Me.cGenerer.Name = "cGenerer"
        Me.cGenerer.Size = New System.Drawing.Size(230, 45)
        Me.cGenerer.TabIndex = 4
        Me.CtrlExit1.Location = New System.Drawing.Point(434, 297)
        Me.CtrlExit1.Name = "CtrlExit1"
        Me.CtrlExit1.Size = New System.Drawing.Size(56, 44)
        Me.CtrlExit1.TabIndex = 5
        '
        'Frmsaisiefraisrepas
        '
        Me.ClientSize = New System.Drawing.Size(502, 352)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblExercice, Me.Label1, Me.Label2, Me.cCPTREPAS, Me.cCPTDEDUCTIBLE, Me.grpRepas, Me.lblCumul, Me.cGenerer, Me.CtrlExit1})
        Me.KeyPreview = True
        Me.Name = "Frmsaisiefraisrepas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frais de repas"
        Me.grpRepas.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblExercice As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cCPTREPAS As Valreren.Skin1.ctrlListe
    Friend WithEvents cCPTDEDUCTIBLE As Valreren.Skin1.ctrlListe
    Friend WithEvents grpRepas As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cDAT As Valreren.Skin1.ctrlDate
    Friend WithEvents cMTE As Valreren.Skin1.ctrlMontant
    Friend WithEvents cCTP As Valreren.Skin1.ctrlCpteTres
    Friend WithEvents txtLIB As System.Windows.Forms.TextBox
    Friend WithEvents cAjouter As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents lblCumul As System.Windows.Forms.Label
    Friend WithEvents cGenerer As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents CtrlExit1 As Valreren.Skin1.ctrlExit
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
