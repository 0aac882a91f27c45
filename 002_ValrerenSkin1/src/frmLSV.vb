' DECLARATION PROVISOIRE (compilation) - remplacée par la classe réelle
Imports Valreren.Kernel

Public Class frmLSV
    Inherits Form
    Public Enum MODE
        ModeAvecCheckbox
    End Enum
    Public Sub New(ByVal Mode As MODE)
    End Sub
End Class
