Imports Valreren.Kernel

''' <summary>Autres recettes du brouillard, ou recettes comptabilisées (voir frmBrouillard).</summary>
Public Class frmBrouillardRecettes
    Inherits frmBrouillard

    Public Sub New(ByVal Mode As OutilsCompta.eEcritures)
        MyBase.New(Mode, "R", "Brouillard de saisie des autres recettes", "Titre00021")
    End Sub
End Class
