<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFichesImmobilisations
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
        Me.lstFiches = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblNUM = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtMAT = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtFOU = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cDAT = New Valreren.Skin1.ctrlDate()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cPRI = New Valreren.Skin1.ctrlMontant()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cAMO = New Valreren.Skin1.ctrlMontant()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cPOU = New Valreren.Skin1.ctrlMontant()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.nudDUR = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cbMOD = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cCOE = New Valreren.Skin1.ctrlMontant()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cCES = New Valreren.Skin1.ctrlDate()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cVTE = New Valreren.Skin1.ctrlMontant()
        Me.cBoutons = New Valreren.Skin1.ctrlTroisBoutons()
        Me.CtrlExit1 = New Valreren.Skin1.ctrlExit()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.nudDUR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Liste des fiches
        '
        Me.lstFiches.Location = New System.Drawing.Point(12, 40)
        Me.lstFiches.Name = "lstFiches"
        Me.lstFiches.Size = New System.Drawing.Size(200, 330)
        Me.lstFiches.TabIndex = 0
        '
        'Zones de la fiche
        '
        Me.Label1.Location = New System.Drawing.Point(225, 44)
        Me.Label1.Size = New System.Drawing.Size(130, 20)
        Me.Label1.Text = "Numéro"
        Me.lblNUM.Location = New System.Drawing.Point(360, 42)
        Me.lblNUM.Name = "lblNUM"
        Me.lblNUM.Size = New System.Drawing.Size(60, 20)
        Me.lblNUM.TabIndex = 1
        Me.Label2.Location = New System.Drawing.Point(225, 70)
        Me.Label2.Size = New System.Drawing.Size(130, 20)
        Me.Label2.Text = "Désignation"
        Me.txtMAT.Location = New System.Drawing.Point(360, 68)
        Me.txtMAT.Name = "txtMAT"
        Me.txtMAT.Size = New System.Drawing.Size(190, 20)
        Me.txtMAT.TabIndex = 2
        Me.Label3.Location = New System.Drawing.Point(225, 96)
        Me.Label3.Size = New System.Drawing.Size(130, 20)
        Me.Label3.Text = "Fournisseur"
        Me.txtFOU.Location = New System.Drawing.Point(360, 94)
        Me.txtFOU.Name = "txtFOU"
        Me.txtFOU.Size = New System.Drawing.Size(190, 20)
        Me.txtFOU.TabIndex = 3
        Me.Label4.Location = New System.Drawing.Point(225, 122)
        Me.Label4.Size = New System.Drawing.Size(130, 20)
        Me.Label4.Text = "Date d'acquisition"
        Me.cDAT.Location = New System.Drawing.Point(360, 120)
        Me.cDAT.Name = "cDAT"
        Me.cDAT.Size = New System.Drawing.Size(190, 22)
        Me.cDAT.TabIndex = 4
        Me.Label5.Location = New System.Drawing.Point(225, 148)
        Me.Label5.Size = New System.Drawing.Size(130, 20)
        Me.Label5.Text = "Prix d'acquisition"
        Me.cPRI.Location = New System.Drawing.Point(360, 146)
        Me.cPRI.Name = "cPRI"
        Me.cPRI.Size = New System.Drawing.Size(190, 22)
        Me.cPRI.TabIndex = 5
        Me.Label6.Location = New System.Drawing.Point(225, 174)
        Me.Label6.Size = New System.Drawing.Size(130, 20)
        Me.Label6.Text = "Base amortissable"
        Me.cAMO.Location = New System.Drawing.Point(360, 172)
        Me.cAMO.Name = "cAMO"
        Me.cAMO.Size = New System.Drawing.Size(190, 22)
        Me.cAMO.TabIndex = 6
        Me.Label7.Location = New System.Drawing.Point(225, 200)
        Me.Label7.Size = New System.Drawing.Size(130, 20)
        Me.Label7.Text = "% professionnel"
        Me.cPOU.Location = New System.Drawing.Point(360, 198)
        Me.cPOU.Name = "cPOU"
        Me.cPOU.Size = New System.Drawing.Size(190, 22)
        Me.cPOU.TabIndex = 7
        Me.Label8.Location = New System.Drawing.Point(225, 226)
        Me.Label8.Size = New System.Drawing.Size(130, 20)
        Me.Label8.Text = "Durée (années)"
        Me.nudDUR.Location = New System.Drawing.Point(360, 224)
        Me.nudDUR.Name = "nudDUR"
        Me.nudDUR.Size = New System.Drawing.Size(60, 20)
        Me.nudDUR.TabIndex = 8
        Me.Label9.Location = New System.Drawing.Point(225, 252)
        Me.Label9.Size = New System.Drawing.Size(130, 20)
        Me.Label9.Text = "Mode d'amortissement"
        Me.cbMOD.Location = New System.Drawing.Point(360, 250)
        Me.cbMOD.Name = "cbMOD"
        Me.cbMOD.Size = New System.Drawing.Size(130, 20)
        Me.cbMOD.TabIndex = 9
        Me.Label10.Location = New System.Drawing.Point(225, 278)
        Me.Label10.Size = New System.Drawing.Size(130, 20)
        Me.Label10.Text = "Coefficient dégressif"
        Me.cCOE.Location = New System.Drawing.Point(360, 276)
        Me.cCOE.Name = "cCOE"
        Me.cCOE.Size = New System.Drawing.Size(190, 22)
        Me.cCOE.TabIndex = 10
        Me.Label11.Location = New System.Drawing.Point(225, 304)
        Me.Label11.Size = New System.Drawing.Size(130, 20)
        Me.Label11.Text = "Date de cession"
        Me.cCES.Location = New System.Drawing.Point(360, 302)
        Me.cCES.Name = "cCES"
        Me.cCES.Size = New System.Drawing.Size(190, 22)
        Me.cCES.TabIndex = 11
        Me.Label12.Location = New System.Drawing.Point(225, 330)
        Me.Label12.Size = New System.Drawing.Size(130, 20)
        Me.Label12.Text = "Prix de cession"
        Me.cVTE.Location = New System.Drawing.Point(360, 328)
        Me.cVTE.Name = "cVTE"
        Me.cVTE.Size = New System.Drawing.Size(190, 22)
        Me.cVTE.TabIndex = 12
        Me.lblNUM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtMAT.MaxLength = 30
        Me.txtFOU.MaxLength = 30
        Me.cPOU.agFormatValeur = "0.00"
        ' pourcentage et coefficient : sans libellé de monnaie
        Me.cPOU.agXlibelle = 200
        Me.cCOE.agXlibelle = 200
        Me.nudDUR.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudDUR.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudDUR.Value = New Decimal(New Integer() {5, 0, 0, 0})
        Me.cbMOD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMOD.Items.AddRange(New Object() {"L - Linéaire", "D - Dégressif"})
        '
        'Boutons
        '
        Me.cBoutons.agDistanceBoutons = 6
        Me.cBoutons.agLargeurBouton1 = 80
        Me.cBoutons.agLargeurBouton2 = 80
        Me.cBoutons.agLargeurBouton3 = 80
        Me.cBoutons.agTexteBouton1 = "&Nouvelle"
        Me.cBoutons.agTexteBouton2 = "&Enregistrer"
        Me.cBoutons.agTexteBouton3 = "&Supprimer"
        Me.cBoutons.agTooltipBouton1 = "Vide les zones pour une nouvelle fiche"
        Me.cBoutons.agTooltipBouton2 = "Enregistre la fiche affichée"
        Me.cBoutons.agTooltipBouton3 = "Supprime la fiche affichée"
        Me.cBoutons.Location = New System.Drawing.Point(12, 376)
        Me.cBoutons.Name = "cBoutons"
        Me.cBoutons.Size = New System.Drawing.Size(283, 44)
        Me.cBoutons.TabIndex = 13
        Me.CtrlExit1.Location = New System.Drawing.Point(494, 376)
        Me.CtrlExit1.Name = "CtrlExit1"
        Me.CtrlExit1.Size = New System.Drawing.Size(56, 44)
        Me.CtrlExit1.TabIndex = 14
        '
        'frmFichesImmobilisations
        '
        Me.ClientSize = New System.Drawing.Size(562, 430)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lstFiches, Me.Label1, Me.lblNUM, Me.Label2, Me.txtMAT, Me.Label3, Me.txtFOU, Me.Label4, _
            Me.cDAT, Me.Label5, Me.cPRI, Me.Label6, Me.cAMO, Me.Label7, Me.cPOU, Me.Label8, _
            Me.nudDUR, Me.Label9, Me.cbMOD, Me.Label10, Me.cCOE, Me.Label11, Me.cCES, Me.Label12, _
            Me.cVTE, Me.cBoutons, Me.CtrlExit1})
        Me.KeyPreview = True
        Me.Name = "frmFichesImmobilisations"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fiches d'immobilisations"
        CType(Me.nudDUR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstFiches As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblNUM As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtMAT As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFOU As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cDAT As Valreren.Skin1.ctrlDate
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cPRI As Valreren.Skin1.ctrlMontant
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cAMO As Valreren.Skin1.ctrlMontant
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cPOU As Valreren.Skin1.ctrlMontant
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents nudDUR As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cbMOD As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cCOE As Valreren.Skin1.ctrlMontant
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cCES As Valreren.Skin1.ctrlDate
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cVTE As Valreren.Skin1.ctrlMontant
    Friend WithEvents cBoutons As Valreren.Skin1.ctrlTroisBoutons
    Friend WithEvents CtrlExit1 As Valreren.Skin1.ctrlExit
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
