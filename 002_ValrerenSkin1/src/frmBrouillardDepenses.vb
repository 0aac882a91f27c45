Imports Valreren.Kernel

''' <summary>Dépenses du brouillard, ou dépenses comptabilisées (voir frmBrouillard).</summary>
Public Class frmBrouillardDepenses
    Inherits frmBrouillard

    Public Sub New(ByVal Mode As OutilsCompta.eEcritures)
        MyBase.New(Mode, "D", "Brouillard de saisie des dépenses", "Titre00020")
    End Sub
End Class
