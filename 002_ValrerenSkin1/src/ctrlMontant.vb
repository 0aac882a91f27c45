' DECLARATION PROVISOIRE (compilation) - remplacée par la classe réelle
Imports Valreren.Kernel

Public Class ctrlMontant
    Inherits UserControl
    Implements OutilsEcran.IControleAg
    Public Event agSaisieTerminee(ByVal Ctrl As Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Implements OutilsEcran.IControleAg.agSaisieTerminee
    Public Event agSaisieCommencee() Implements OutilsEcran.IControleAg.agSaisieCommencee
    Public Sub agVerifierSaisie(ByVal SaisieTerminee As Boolean, Optional ByVal ForcerPasDeModification As Boolean = False) Implements OutilsEcran.IControleAg.agVerifierSaisie
    End Sub
    Friend WithEvents Saisie As New TextBox
    Friend ToolTip1 As New ToolTip
    Public Property agValue As Double
    Public Property agMinValue As Double
    Public Property agMaxValue As Double
    Public Property agFormatValeur As String
    Public Property agDevise As OutilsCompta.eDevise
    Public Property agAutoriserFrancs As Boolean
    Public Property agAvecCalculatrice As Boolean
    Public Property agCanBeZero As Boolean
    Public Property agXlibelle As Integer
    Public Property agXLibelleConversion As Integer
End Class
