' DECLARATION PROVISOIRE (compilation) - remplacée par la classe réelle
Imports Valreren.Kernel

Public Class frmEditionTP
    Inherits Form
    Public Enum eMode
        Dus
        Traites
    End Enum
    Public Sub New(ByVal Mode As eMode)
    End Sub
End Class
