Imports System.Globalization
Imports System.Threading
Imports Valreren.Kernel

Public Class OutilsConvTests

    <Fact>
    Public Sub Les_dates_et_montants_des_requetes_suivent_la_syntaxe_Jet()
        Dim culture = Thread.CurrentThread.CurrentCulture
        Try
            Thread.CurrentThread.CurrentCulture = New CultureInfo("fr-FR")
            Assert.Equal("#03/05/2024#", OutilsConv.Date2DateSQL(New Date(2024, 3, 5)))
            ' le montant garde un point décimal quelle que soit la culture
            Assert.Equal("1234.57", OutilsConv.Montant2MontantSQL(1234.567))
            ' la date garde ses barres quand la culture en sépare les parties autrement
            Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
            Assert.Equal("#03/05/2024#", OutilsConv.Date2DateSQL(New Date(2024, 3, 5)))
        Finally
            Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

End Class
