' DECLARATION PROVISOIRE (compilation) - remplacée par la classe réelle
Imports Valreren.Kernel

Public Class frmListePatients
    Inherits Form
    Public Enum eMode
        FichierPatients
    End Enum
    Public Sub New(ByVal Largeur As Integer, ByVal Nom As String, ByVal Mode As eMode)
    End Sub
End Class
