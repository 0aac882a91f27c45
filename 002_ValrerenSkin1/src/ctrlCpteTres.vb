' DECLARATION PROVISOIRE (compilation) - remplacée par la classe réelle
Imports Valreren.Kernel

Public Class ctrlCpteTres
    Inherits UserControl
    Implements OutilsEcran.IControleAg
    Public Event agSaisieTerminee(ByVal Ctrl As Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Implements OutilsEcran.IControleAg.agSaisieTerminee
    Public Event agSaisieCommencee() Implements OutilsEcran.IControleAg.agSaisieCommencee
    Public Sub agVerifierSaisie(ByVal SaisieTerminee As Boolean, Optional ByVal ForcerPasDeModification As Boolean = False) Implements OutilsEcran.IControleAg.agVerifierSaisie
    End Sub
    Friend WithEvents Saisie As New TextBox
    Friend ToolTip1 As New ToolTip
    Public Property agValue As String
    Public Property agValeursAutorisees As String
    Public Property agAutoriserLesDesactives As Boolean
    Public Property agLibelle As String
    Public Property agXlibelle As Integer
    Public Property agSoldeDebutEx As Double
End Class
