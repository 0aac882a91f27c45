' DECLARATION PROVISOIRE (compilation) - remplacée par la classe réelle
Imports Valreren.Kernel

Public Class frmEditionSelectionDates
    Inherits Form
    Public Enum eMode
        JournalActiviteMedicale
        ChiffreAffaireJournalier
    End Enum
    Public Sub New(ByVal Mode As eMode, ByVal CleAide As String)
    End Sub
End Class
