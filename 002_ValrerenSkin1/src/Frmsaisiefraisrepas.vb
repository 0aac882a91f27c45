' DECLARATION PROVISOIRE (compilation) - remplacée par la classe réelle
Imports Valreren.Kernel

Public Class Frmsaisiefraisrepas
    Inherits Form
End Class
