' DECLARATION PROVISOIRE (compilation) - remplacée par la classe réelle
Imports Valreren.Kernel

Public Class frmBrouillardDepenses
    Inherits Form
    Public Sub New(ByVal Mode As OutilsCompta.eEcritures)
    End Sub
End Class
