' DECLARATION PROVISOIRE (compilation) - remplacée par la classe réelle
Imports Valreren.Kernel

Public Class frmSaisieActes
    Inherits Form
    Public Event agSaisieTerminee(ByVal DernierIdModifie As Integer)
    Public Sub New(ByVal DateSaisie As Date, ByVal IdEcriture As Long, ByVal ChampActif As Integer)
    End Sub
End Class
