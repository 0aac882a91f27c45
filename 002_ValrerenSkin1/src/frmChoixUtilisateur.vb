Imports Valreren.Kernel

''' <summary>
''' Choix de l'utilisateur à ouvrir. Le résultat se lit dans DialogResult : Yes pour ouvrir
''' NumeroUtilisateur, No pour créer un nouvel utilisateur (hors version de démonstration), Abort pour
''' quitter.
''' </summary>
Public Class frmChoixUtilisateur
    Inherits modVide

    Public NumeroUtilisateur As Integer = -1

    Public Sub New(ByVal UtilisateurDemo As Boolean)
        MyBase.New()
        Me.InitializeComponent()
        ctrlNouveau.Visible = Not UtilisateurDemo
    End Sub

    Private Sub frmChoixUtilisateur_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        OutilsEcran.ChangerTitre(Me)
        uiChoixUtilisateur.ChargerUtilisateurs(lstUtilisateurs)
        ctrlOuvrir.Enabled = lstUtilisateurs.Items.Count > 0
        Me.CancelButton = ctrlQuitter.Button1
    End Sub

    Private Sub ctrlOuvrir_agClick() Handles ctrlOuvrir.agClick
        If lstUtilisateurs.SelectedItem Is Nothing Then Exit Sub
        ' les lignes commencent par le numéro sur deux chiffres : "01 Dupont"
        NumeroUtilisateur = CInt(Strings.Left(CStr(lstUtilisateurs.SelectedItem), 2))
        Me.DialogResult = Windows.Forms.DialogResult.Yes
    End Sub

    Private Sub lstUtilisateurs_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstUtilisateurs.DoubleClick
        ctrlOuvrir_agClick()
    End Sub

    Private Sub ctrlNouveau_agClick() Handles ctrlNouveau.agClick
        Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub

    Private Sub ctrlQuitter_agClick() Handles ctrlQuitter.agClick
        Me.DialogResult = Windows.Forms.DialogResult.Abort
    End Sub

End Class
