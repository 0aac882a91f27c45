''' <summary>
''' Fenêtre de développement (Développement ▸ En cours) : l'endroit où se met au point l'écran en cours ; aucun
''' travail n'y est en cours.
''' </summary>
Public Class Formpourlestests
    Inherits modVide

    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
    End Sub

    Private Sub Formpourlestests_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.CancelButton = CtrlExit1.btnExit
    End Sub

    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick
        Me.Close()
    End Sub

End Class
