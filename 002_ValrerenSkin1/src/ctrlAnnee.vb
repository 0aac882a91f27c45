' DECLARATION PROVISOIRE (compilation) - remplacée par la classe réelle
Imports Valreren.Kernel

Public Class ctrlAnnee
    Inherits UserControl
    Public Enum eMODE
        ModeExerciceEnCoursAnneeEnCours
        ModeExercicesArchivesAnneeEnCours
    End Enum
    Public Event agSaisieTerminee(ByVal Ctrl As Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean)
    Public Event agChange()
    Friend WithEvents cbAnnee As New ComboBox
    Friend ToolTip1 As New ToolTip
    Public Property agValue As Integer
    Public Property agDateValue As Date
    Public Property agDateMinimum As Date
    Public Property agDateMaximum As Date
    Public Property agMode As eMODE
End Class
