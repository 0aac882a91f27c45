Imports Valreren.Kernel

''' <summary>Actes médicaux du brouillard, ou actes comptabilisés (voir frmBrouillard).</summary>
Public Class frmBrouillardActes
    Inherits frmBrouillard

    Public Sub New(ByVal Mode As OutilsCompta.eEcritures)
        MyBase.New(Mode, "A", "Brouillard de saisie des actes médicaux", "Titre00019")
    End Sub
End Class
