Imports Valreren.Kernel
Imports Valreren.Kernel.OutilsConv

''' <summary>
''' Totaux des écritures d'une interrogation par compte ou par rubrique : report au début de la
''' période, mouvements de la période et total, en réel, en fiscal (part professionnelle) et en privé.
''' </summary>
Public Class frmTotauxReport
    Inherits frmTotaux

    ''' <param name="dt">les écritures de la période (colonnes MTE et PCT)</param>
    Public Sub New(ByVal Titre As String, ByVal Infos As String, ByVal dt As DataTable, ByVal ReportReel As Double, ByVal ReportFiscal As Double)
        MyBase.New(Titre, Infos, New String() {"Réel", "Fiscal", "Privé"}, Totaux(dt, ReportReel, ReportFiscal), "",
                   Format(ReportReel, "0.00"), Format(ReportFiscal, "0.00"))
    End Sub

    Private Shared Function Totaux(ByVal dt As DataTable, ByVal ReportReel As Double, ByVal ReportFiscal As Double) As DataTable
        Dim Reel As Double = 0, Fiscal As Double = 0
        For Each r As DataRow In dt.Rows
            Reel += DBnullDonneDoubleZero(r("MTE"))
            ' part fiscale arrondie ligne à ligne, comme les reports et les cumuls de l'interrogation
            Fiscal += OutilsCompta.Arrondi(DBnullDonneDoubleZero(r("MTE")) * DBnullDonneDoubleZero(r("PCT")) / 100, 2)
        Next
        Dim t As DataTable = TableTotaux()
        t.Rows.Add("Report", ReportReel, ReportFiscal, ReportReel - ReportFiscal)
        t.Rows.Add("Mouvements de la période", Reel, Fiscal, Reel - Fiscal)
        t.Rows.Add("Total", ReportReel + Reel, ReportFiscal + Fiscal, ReportReel + Reel - ReportFiscal - Fiscal)
        Return t
    End Function

End Class
