' DECLARATION PROVISOIRE (compilation) - remplacée par la classe réelle
Imports Valreren.Kernel

Public Class Frmsaisievehicules
    Inherits Form
    Public Enum eMODE
        DepuisMenutable
        Depuismenusaisie
    End Enum
    Public Sub New(ByVal Mode As eMODE)
    End Sub
End Class
