<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListePatients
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtRecherche = New System.Windows.Forms.TextBox()
        Me.liste = New System.Windows.Forms.DataGridView()
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNOM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNouveau = New System.Windows.Forms.TextBox()
        Me.btnAjouter = New Valreren.Skin1.myButton()
        Me.btnFiche = New Valreren.Skin1.myButton()
        Me.btnHistorique = New Valreren.Skin1.myButton()
        Me.btnSupprimer = New Valreren.Skin1.myButton()
        Me.CtrlPreviewPrint1 = New Valreren.Skin1.ctrlPreviewPrint()
        Me.CtrlExit1 = New Valreren.Skin1.ctrlExit()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.liste, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Recherche et liste des noms
        '
        Me.Label1.Location = New System.Drawing.Point(12, 44)
        Me.Label1.Size = New System.Drawing.Size(80, 20)
        Me.Label1.Text = "Rechercher"
        Me.txtRecherche.Location = New System.Drawing.Point(95, 41)
        Me.txtRecherche.Name = "txtRecherche"
        Me.txtRecherche.Size = New System.Drawing.Size(250, 20)
        Me.txtRecherche.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtRecherche, "La liste garde les noms qui contiennent le texte tapé")
        Me.liste.AutoGenerateColumns = False
        Me.liste.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colID, Me.colNOM})
        Me.liste.Location = New System.Drawing.Point(12, 68)
        Me.liste.MultiSelect = False
        Me.liste.Name = "liste"
        Me.liste.Size = New System.Drawing.Size(426, 250)
        Me.liste.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.liste, "Double-clic ou Ctrl+A : fiche administrative ; Ctrl+H : historique des actes")
        Me.colID.DataPropertyName = "ID"
        Me.colID.Name = "colID"
        Me.colID.Visible = False
        Me.colNOM.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colNOM.DataPropertyName = "NOM"
        Me.colNOM.HeaderText = "Nom du patient"
        Me.colNOM.Name = "colNOM"
        '
        'Ajout d'un patient
        '
        Me.Label2.Location = New System.Drawing.Point(12, 330)
        Me.Label2.Size = New System.Drawing.Size(95, 20)
        Me.Label2.Text = "Nouveau patient"
        Me.txtNouveau.Location = New System.Drawing.Point(110, 327)
        Me.txtNouveau.MaxLength = 36
        Me.txtNouveau.Name = "txtNouveau"
        Me.txtNouveau.Size = New System.Drawing.Size(230, 20)
        Me.txtNouveau.TabIndex = 2
        Me.btnAjouter.Location = New System.Drawing.Point(348, 325)
        Me.btnAjouter.Name = "btnAjouter"
        Me.btnAjouter.Size = New System.Drawing.Size(90, 24)
        Me.btnAjouter.TabIndex = 3
        Me.btnAjouter.Text = "&Ajouter"
        '
        'Boutons du patient choisi
        '
        Me.btnFiche.Location = New System.Drawing.Point(12, 358)
        Me.btnFiche.Name = "btnFiche"
        Me.btnFiche.Size = New System.Drawing.Size(140, 24)
        Me.btnFiche.TabIndex = 4
        Me.btnFiche.Text = "&Fiche administrative"
        Me.btnHistorique.Location = New System.Drawing.Point(158, 358)
        Me.btnHistorique.Name = "btnHistorique"
        Me.btnHistorique.Size = New System.Drawing.Size(140, 24)
        Me.btnHistorique.TabIndex = 5
        Me.btnHistorique.Text = "&Historique des actes"
        Me.btnSupprimer.Location = New System.Drawing.Point(304, 358)
        Me.btnSupprimer.Name = "btnSupprimer"
        Me.btnSupprimer.Size = New System.Drawing.Size(134, 24)
        Me.btnSupprimer.TabIndex = 6
        Me.btnSupprimer.Text = "&Supprimer"
        Me.CtrlPreviewPrint1.agPreviewActif = True
        Me.CtrlPreviewPrint1.agPrintActif = True
        Me.CtrlPreviewPrint1.Location = New System.Drawing.Point(12, 390)
        Me.CtrlPreviewPrint1.Name = "CtrlPreviewPrint1"
        Me.CtrlPreviewPrint1.Size = New System.Drawing.Size(105, 46)
        Me.CtrlPreviewPrint1.TabIndex = 7
        Me.CtrlExit1.Location = New System.Drawing.Point(382, 390)
        Me.CtrlExit1.Name = "CtrlExit1"
        Me.CtrlExit1.Size = New System.Drawing.Size(56, 44)
        Me.CtrlExit1.TabIndex = 8
        '
        'frmListePatients
        '
        Me.ClientSize = New System.Drawing.Size(450, 446)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.txtRecherche, Me.liste, Me.Label2, Me.txtNouveau, Me.btnAjouter, _
            Me.btnFiche, Me.btnHistorique, Me.btnSupprimer, Me.CtrlPreviewPrint1, Me.CtrlExit1})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmListePatients"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fichier des patients"
        CType(Me.liste, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtRecherche As System.Windows.Forms.TextBox
    Friend WithEvents liste As System.Windows.Forms.DataGridView
    Friend WithEvents colID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNOM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNouveau As System.Windows.Forms.TextBox
    Friend WithEvents btnAjouter As Valreren.Skin1.myButton
    Friend WithEvents btnFiche As Valreren.Skin1.myButton
    Friend WithEvents btnHistorique As Valreren.Skin1.myButton
    Friend WithEvents btnSupprimer As Valreren.Skin1.myButton
    Friend WithEvents CtrlPreviewPrint1 As Valreren.Skin1.ctrlPreviewPrint
    Friend WithEvents CtrlExit1 As Valreren.Skin1.ctrlExit
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
