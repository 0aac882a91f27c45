' DECLARATION PROVISOIRE (compilation) - remplacée par la classe réelle
Imports Valreren.Kernel

Public Class ctrlMois
    Inherits UserControl
    Public Event agChange()
    Friend ToolTip1 As New ToolTip
    Public Property agValue As Integer
End Class
