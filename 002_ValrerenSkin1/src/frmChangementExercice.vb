Imports Valreren.Kernel

''' <summary>
''' Choix de l'exercice à consulter : l'exercice en cours ou un exercice archivé (dossier de l'année sous le dossier de
''' l'utilisateur). Les paramètres de l'utilisateur sont rechargés sur l'exercice choisi ; OK demande à la fenêtre
''' principale d'actualiser ses menus.
''' </summary>
Public Class frmChangementExercice
    Inherits modVide

    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
    End Sub

    Private Sub frmChangementExercice_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        OutilsEcran.ChangerTitre(Me)
        lstExercices.Items.Add("Exercice en cours")
        For Each annee As String In Params.iUtilisateur.ExercicesArchives
            lstExercices.Items.Add("Exercice " & annee & " (archivé)")
            If Params.iUtilisateur.ModeArchive And CInt(annee) = Params.iUtilisateur.ExerciceArchiveEC Then lstExercices.SelectedIndex = lstExercices.Items.Count - 1
        Next
        If lstExercices.SelectedIndex < 0 Then lstExercices.SelectedIndex = 0
        Me.CancelButton = ctrlAnnuler.Button1
    End Sub

    ''' <summary>
    ''' Charge l'exercice archivé Exercice (0 : l'exercice en cours) de l'utilisateur ouvert. Si son ouverture échoue
    ''' (le message est déjà affiché), l'exercice en cours est rechargé. Vrai si l'exercice demandé est ouvert.
    ''' </summary>
    Public Shared Function ChangerExercice(ByVal Exercice As Integer) As Boolean
        Dim NoUtil As Integer = Params.iUtilisateur.Numero
        If Params.ChargerParametresUtilisateur(NoUtil, Exercice) Then Return True
        If Exercice <> 0 Then Params.ChargerParametresUtilisateur(NoUtil, 0)
        Return False
    End Function

    Private Sub ctrlOuvrir_agClick() Handles ctrlOuvrir.agClick
        Dim exercice As Integer = 0
        If lstExercices.SelectedIndex > 0 Then exercice = CInt(Params.iUtilisateur.ExercicesArchives(lstExercices.SelectedIndex - 1))
        ChangerExercice(exercice)
        ' Dans tous les cas l'exercice chargé a pu changer : la fenêtre principale se met à jour.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub lstExercices_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lstExercices.DoubleClick
        ctrlOuvrir_agClick()
    End Sub

    Private Sub ctrlAnnuler_agClick() Handles ctrlAnnuler.agClick
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
