' DECLARATION PROVISOIRE (compilation) - remplacée par la classe réelle
Imports Valreren.Kernel

Public Class ctrlTotaux
    Inherits UserControl
    Public Event agTclick()
    Friend ToolTip1 As New ToolTip
    Friend WithEvents T As New Button
    Public Property agTactif As Boolean
End Class
