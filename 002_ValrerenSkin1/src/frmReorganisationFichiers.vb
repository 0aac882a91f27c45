' DECLARATION PROVISOIRE (compilation) - remplacée par la classe réelle
Imports Valreren.Kernel

Public Class frmReorganisationFichiers
    Inherits Form
End Class
