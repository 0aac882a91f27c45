' DECLARATION PROVISOIRE (compilation) - remplacée par la classe réelle
Imports Valreren.Kernel

Public Class frmContinuerQuitter
    Inherits Form
    Public Enum eMode
        ContinuerOuQuitter
    End Enum
    Public Sub New(ByVal Mode As eMode, ByVal Largeur As Integer, ByVal Hauteur As Integer, ByVal Titre As String, ByVal Message As String, ByVal Aide As String)
    End Sub
End Class
