<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frmsaisievehicules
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
        Me.lstVehicules = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtNOM = New System.Windows.Forms.TextBox()
        Me.nudCV = New System.Windows.Forms.NumericUpDown()
        Me.cTAUX = New Valreren.Skin1.ctrlMontant()
        Me.cCPT = New Valreren.Skin1.ctrlListe()
        Me.cFiche = New Valreren.Skin1.ctrlTroisBoutons()
        Me.grpFrais = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cDAT = New Valreren.Skin1.ctrlDate()
        Me.nudKM = New System.Windows.Forms.NumericUpDown()
        Me.cCTP = New Valreren.Skin1.ctrlCpteTres()
        Me.lblMontant = New System.Windows.Forms.Label()
        Me.cGenerer = New Valreren.Skin1.ctrlBoutonEncadre()
        Me.CtrlExit1 = New Valreren.Skin1.ctrlExit()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.nudCV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudKM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFrais.SuspendLayout()
        Me.SuspendLayout()
        '
        'Fiches des véhicules
        '
        Me.lstVehicules.Location = New System.Drawing.Point(12, 40)
        Me.lstVehicules.Name = "lstVehicules"
        Me.lstVehicules.Size = New System.Drawing.Size(170, 160)
        Me.lstVehicules.TabIndex = 0
        Me.Label1.Location = New System.Drawing.Point(195, 44)
        Me.Label1.Size = New System.Drawing.Size(130, 20)
        Me.Label1.Text = "Nom du véhicule"
        Me.Label2.Location = New System.Drawing.Point(195, 72)
        Me.Label2.Size = New System.Drawing.Size(130, 20)
        Me.Label2.Text = "Puissance fiscale (CV)"
        Me.Label3.Location = New System.Drawing.Point(195, 100)
        Me.Label3.Size = New System.Drawing.Size(130, 20)
        Me.Label3.Text = "Tarif au kilomètre"
        Me.Label4.Location = New System.Drawing.Point(195, 128)
        Me.Label4.Size = New System.Drawing.Size(130, 20)
        Me.Label4.Text = "Compte des frais"
        Me.txtNOM.Location = New System.Drawing.Point(330, 42)
        Me.txtNOM.MaxLength = 30
        Me.txtNOM.Name = "txtNOM"
        Me.txtNOM.Size = New System.Drawing.Size(180, 20)
        Me.txtNOM.TabIndex = 1
        Me.nudCV.Location = New System.Drawing.Point(330, 70)
        Me.nudCV.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCV.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudCV.Name = "nudCV"
        Me.nudCV.Size = New System.Drawing.Size(60, 20)
        Me.nudCV.TabIndex = 2
        Me.nudCV.Value = New Decimal(New Integer() {5, 0, 0, 0})
        Me.cTAUX.agFormatValeur = "0.000"
        Me.cTAUX.Location = New System.Drawing.Point(330, 96)
        Me.cTAUX.Name = "cTAUX"
        Me.cTAUX.Size = New System.Drawing.Size(180, 22)
        Me.cTAUX.TabIndex = 3
        Me.cCPT.Location = New System.Drawing.Point(330, 124)
        Me.cCPT.Name = "cCPT"
        Me.cCPT.Size = New System.Drawing.Size(220, 22)
        Me.cCPT.TabIndex = 4
        Me.cFiche.agDistanceBoutons = 6
        Me.cFiche.agLargeurBouton1 = 80
        Me.cFiche.agLargeurBouton2 = 80
        Me.cFiche.agLargeurBouton3 = 80
        Me.cFiche.agTexteBouton1 = "&Nouveau"
        Me.cFiche.agTexteBouton2 = "&Enregistrer"
        Me.cFiche.agTexteBouton3 = "&Supprimer"
        Me.cFiche.agTooltipBouton1 = "Vide les zones pour une nouvelle fiche"
        Me.cFiche.agTooltipBouton2 = "Enregistre la fiche du véhicule"
        Me.cFiche.agTooltipBouton3 = "Supprime la fiche du véhicule choisi"
        Me.cFiche.Location = New System.Drawing.Point(195, 156)
        Me.cFiche.Name = "cFiche"
        Me.cFiche.Size = New System.Drawing.Size(283, 44)
        Me.cFiche.TabIndex = 5
        '
        'grpFrais : frais kilométriques (menu Saisie)
        '
        Me.grpFrais.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label5, Me.Label6, Me.Label7, Me.cDAT, Me.nudKM, Me.cCTP, Me.lblMontant, Me.cGenerer})
        Me.grpFrais.Location = New System.Drawing.Point(12, 212)
        Me.grpFrais.Name = "grpFrais"
        Me.grpFrais.Size = New System.Drawing.Size(536, 110)
        Me.grpFrais.TabIndex = 6
        Me.grpFrais.TabStop = False
        Me.grpFrais.Text = "Frais kilométriques du véhicule choisi"
        Me.Label5.Location = New System.Drawing.Point(10, 24)
        Me.Label5.Size = New System.Drawing.Size(105, 20)
        Me.Label5.Text = "Date"
        Me.Label6.Location = New System.Drawing.Point(10, 52)
        Me.Label6.Size = New System.Drawing.Size(105, 20)
        Me.Label6.Text = "Kilomètres"
        Me.Label7.Location = New System.Drawing.Point(10, 80)
        Me.Label7.Size = New System.Drawing.Size(105, 20)
        Me.Label7.Text = "Compte"
        Me.cDAT.Location = New System.Drawing.Point(120, 20)
        Me.cDAT.Name = "cDAT"
        Me.cDAT.Size = New System.Drawing.Size(200, 22)
        Me.cDAT.TabIndex = 0
        Me.nudKM.Location = New System.Drawing.Point(120, 50)
        Me.nudKM.Maximum = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.nudKM.Name = "nudKM"
        Me.nudKM.Size = New System.Drawing.Size(80, 20)
        Me.nudKM.TabIndex = 1
        Me.cCTP.Location = New System.Drawing.Point(120, 76)
        Me.cCTP.Name = "cCTP"
        Me.cCTP.Size = New System.Drawing.Size(280, 22)
        Me.cCTP.TabIndex = 2
        Me.lblMontant.Location = New System.Drawing.Point(210, 52)
        Me.lblMontant.Name = "lblMontant"
        Me.lblMontant.Size = New System.Drawing.Size(190, 20)
        Me.cGenerer.agTexte = "Enre&gistrer les frais"
        Me.cGenerer.agTooltipText = "Crée la dépense des kilomètres parcourus dans le brouillard"
        Me.cGenerer.Location = New System.Drawing.Point(410, 40)
        Me.cGenerer.Name = "cGenerer"
        Me.cGenerer.Size = New System.Drawing.Size(120, 45)
        Me.cGenerer.TabIndex = 3
        '
        'CtrlExit1
        '
        Me.CtrlExit1.Location = New System.Drawing.Point(492, 330)
        Me.CtrlExit1.Name = "CtrlExit1"
        Me.CtrlExit1.Size = New System.Drawing.Size(56, 44)
        Me.CtrlExit1.TabIndex = 7
        '
        'Frmsaisievehicules
        '
        Me.ClientSize = New System.Drawing.Size(560, 382)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lstVehicules, Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.txtNOM, Me.nudCV, Me.cTAUX, Me.cCPT, Me.cFiche, Me.grpFrais, Me.CtrlExit1})
        Me.KeyPreview = True
        Me.Name = "Frmsaisievehicules"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Véhicules et frais kilométriques"
        CType(Me.nudCV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudKM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFrais.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstVehicules As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtNOM As System.Windows.Forms.TextBox
    Friend WithEvents nudCV As System.Windows.Forms.NumericUpDown
    Friend WithEvents cTAUX As Valreren.Skin1.ctrlMontant
    Friend WithEvents cCPT As Valreren.Skin1.ctrlListe
    Friend WithEvents cFiche As Valreren.Skin1.ctrlTroisBoutons
    Friend WithEvents grpFrais As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cDAT As Valreren.Skin1.ctrlDate
    Friend WithEvents nudKM As System.Windows.Forms.NumericUpDown
    Friend WithEvents cCTP As Valreren.Skin1.ctrlCpteTres
    Friend WithEvents lblMontant As System.Windows.Forms.Label
    Friend WithEvents cGenerer As Valreren.Skin1.ctrlBoutonEncadre
    Friend WithEvents CtrlExit1 As Valreren.Skin1.ctrlExit
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
