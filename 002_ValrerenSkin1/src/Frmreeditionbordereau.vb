' DECLARATION PROVISOIRE (compilation) - remplacée par la classe réelle
Imports Valreren.Kernel

Public Class Frmreeditionbordereau
    Inherits Form
    Public Enum eMODE
        Depuismenusaisie
    End Enum
    Public Sub New(ByVal Mode As eMODE)
    End Sub
End Class
