' DECLARATION PROVISOIRE (compilation) - remplacée par la classe réelle
Imports Valreren.Kernel

Public Class frmTotaux
    Inherits Form
    Public Sub New(ByVal Titre As String, ByVal a As Integer, ByVal b As Integer, ByVal Source As Object, ByVal s As String)
    End Sub
End Class
