' DECLARATION PROVISOIRE (compilation) - remplacée par la classe réelle
Imports Valreren.Kernel

Public Class frmChoixUtilisateur
    Inherits Form
    Public NumeroUtilisateur As Integer
    Public Sub New(ByVal UtilisateurDemo As Boolean)
    End Sub
End Class
