' DECLARATION PROVISOIRE (compilation) - remplacée par la classe réelle
Imports Valreren.Kernel

Public Class Frmsaisieemprunts
    Inherits Form
    Public Enum eMODE
        Depuismenusaisie
    End Enum
    Public Enum eMODESAISIE
        Modification
    End Enum
    Public Sub New(ByVal Mode As eMODE, ByVal ModeSaisie As eMODESAISIE)
    End Sub
End Class
