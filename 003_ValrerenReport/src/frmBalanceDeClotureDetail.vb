' DECLARATION PROVISOIRE (compilation) - remplacée par la classe réelle
Imports Valreren.Kernel

Public Class frmBalanceDeClotureDetail
    Inherits Form
    Public NoRecord As Boolean = False
    Public Sub New(ByVal ModeImpression As OutilsReport.eModeImpression, ByVal CallingForm As Form, ByVal Exercice As Date, ByVal AvecBrouillard As Boolean, ByVal Donnees As DataTable)
    End Sub
End Class
