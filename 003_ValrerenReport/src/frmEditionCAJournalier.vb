' DECLARATION PROVISOIRE (compilation) - remplacée par la classe réelle
Imports Valreren.Kernel

Public Class frmEditionCAJournalier
    Inherits Form
    Public NoRecord As Boolean = False
    Public Sub New(ByVal ModeImpression As OutilsReport.eModeImpression, ByVal CallingForm As Form, ByVal DateDebut As Date, ByVal DateFin As Date, ByVal SansDetail As Boolean, ByVal Tri As String)
    End Sub
End Class
