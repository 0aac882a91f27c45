Imports Valreren.Kernel

''' <summary>
''' Liste des fiches d'immobilisations : l'état des fiches (une ligne par fiche, avec les montants
''' de l'exercice en cours) sous le titre de la liste.
''' </summary>
Public Class frmListeFichesImmo
    Inherits frmFicheImmo

    Public Sub New(ByVal ModeImpression As OutilsReport.eModeImpression, ByVal CallingForm As Form)
        MyBase.New(ModeImpression, CallingForm, New Date(Params.iUtilisateur.ExerciceEC, 1, 1))
        m_titre = "Titre00087"
    End Sub
End Class
