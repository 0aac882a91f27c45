' DECLARATION PROVISOIRE (compilation) - remplacée par la classe réelle
Imports Valreren.Kernel

Public Class ctrlDate
    Inherits UserControl
    Implements OutilsEcran.IControleAg
    Public Enum eMode
        ModeExerciceEnCoursAnneeEnCours
        ModeToutesAnnees
        ModePasDateFuture
    End Enum
    Public Enum eModeLibelle
        JourSemaine
        DureeEcoulee
    End Enum
    Public Event agSaisieTerminee(ByVal Ctrl As Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Implements OutilsEcran.IControleAg.agSaisieTerminee
    Public Event agSaisieCommencee() Implements OutilsEcran.IControleAg.agSaisieCommencee
    Public Sub agVerifierSaisie(ByVal SaisieTerminee As Boolean, Optional ByVal ForcerPasDeModification As Boolean = False) Implements OutilsEcran.IControleAg.agVerifierSaisie
    End Sub
    Friend WithEvents Saisie As New TextBox
    Friend ToolTip1 As New ToolTip
    Public Property agDateValue As Date
    Public Property agTextValue As String
    Public ReadOnly Property agSqlValue As String
        Get
            Return OutilsConv.Date2DateSQL(agDateValue)
        End Get
    End Property
    Public Property agLibelle As String
    Public Property agXlibelle As Integer
    Public Property agObligatoire As Boolean
    Public Property agMode As eMode
    Public Property agModeLibelle As eModeLibelle
End Class
