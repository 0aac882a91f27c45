' DECLARATION PROVISOIRE (compilation) - remplacée par la classe réelle
Imports Valreren.Kernel

Public Class ctrlFirstPreviousNextLast
    Inherits UserControl
    Public Event agClickFirst()
    Public Event agClickPrevious()
    Public Event agClickNext()
    Public Event agClickLast()
    Friend ToolTip1 As New ToolTip
    Public Property agFirstActive As Boolean
    Public Property agPreviousActive As Boolean
    Public Property agNextActive As Boolean
    Public Property agLastActive As Boolean
End Class
