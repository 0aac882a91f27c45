' DECLARATION PROVISOIRE (compilation) - remplacée par la classe réelle
Imports Valreren.Kernel

Public Class frmBrouillon2035
    Inherits Form
End Class
