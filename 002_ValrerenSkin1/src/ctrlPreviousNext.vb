' DECLARATION PROVISOIRE (compilation) - remplacée par la classe réelle
Imports Valreren.Kernel

Public Class ctrlPreviousNext
    Inherits UserControl
    Public Event agClickPrevious()
    Public Event agClickNext()
    Friend ToolTip1 As New ToolTip
    Public Property agPreviousActive As Boolean
    Public Property agNextActive As Boolean
End Class
