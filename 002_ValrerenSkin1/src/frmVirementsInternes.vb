' DECLARATION PROVISOIRE (compilation) - remplacée par la classe réelle
Imports Valreren.Kernel

Public Class frmVirementsInternes
    Inherits Form
    Public Enum eMode
        VirementsInternes
        DepotsEspeces
    End Enum
    Public Sub New(ByVal Mode As eMode)
    End Sub
End Class
