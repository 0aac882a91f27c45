' DECLARATION PROVISOIRE (compilation) - remplacée par la classe réelle
Imports Valreren.Kernel

Public Class frmTotauxReport
    Inherits Form
    Public Sub New(ByVal Titre As String, ByVal Infos As String, ByVal dt As DataTable, ByVal ReportReel As Double, ByVal ReportFiscal As Double)
    End Sub
End Class
