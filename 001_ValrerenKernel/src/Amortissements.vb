''' <summary>
''' Tableaux d'amortissement des immobilisations (table AGFAMO) : linéaire (mode L) ou dégressif
''' (mode D, coefficient COE) sur DUR années, prorata temporis la première année et à la cession.
''' </summary>
Public Module Amortissements

    Public Structure AmortissementAnnee
        Public cumulanterieur As Double
        Public amortissement As Double
        Public residuelle As Double
        ''' <summary>Part de l'annuité à réintégrer (usage non professionnel)</summary>
        Public divers As Double
    End Structure

    Public Structure FicheImmobilisation
        Public nofiche As Long
        Public mode As String
        Public duree As Long
        Public prix As Double
        Public pourcentage As Double
        Public dateachat As Date
        Public amortissable As Double
        Public coefficient As Double
        Public montantcession As Double
        ''' <summary>Date de cession, ou "" si l'immobilisation n'est pas cédée</summary>
        Public datecession As Object
        Public libelle As String
        ''' <summary>Nombre d'années du plan, 0 si l'exercice demandé n'en fait pas partie</summary>
        Public nombreannees As Integer
        ''' <summary>L'élément 1 contient l'exercice demandé</summary>
        Public amortissementannee() As AmortissementAnnee
    End Structure

    ''' <summary>Taux d'amortissement en pourcentage : 100 / durée, multiplié par le coefficient en dégressif.</summary>
    Public Function CalculerTauxResultant(ByVal duree As Double, ByVal coefficient As Double) As Double
        If duree <= 0 Then Return 0
        Return 100 / duree * IIf(coefficient > 1, coefficient, 1)
    End Function

    ''' <summary>
    ''' Calcule le plan d'amortissement de la fiche et place dans amortissementannee(1) les montants
    ''' de l'exercice demandé.
    ''' </summary>
    Public Sub CalculTableauAmortissement(ByRef Fiche As FicheImmobilisation, ByVal Exercice As Integer)
        ReDim Fiche.amortissementannee(1)
        Fiche.nombreannees = 0
        If (Fiche.mode <> "L" And Fiche.mode <> "D") Or Fiche.duree <= 0 Then Exit Sub

        Dim Base As Double = IIf(Fiche.amortissable <> 0, Fiche.amortissable, Fiche.prix)
        Dim Cession As Date = Date.MaxValue
        If IsDate(Fiche.datecession) Then Cession = CDate(Fiche.datecession)

        ' Première année : prorata en jours (mois de 30 jours) en linéaire, en mois entiers en dégressif
        Dim Prorata As Double
        If Fiche.mode = "L" Then
            Prorata = (360 - ((Fiche.dateachat.Month - 1) * 30 + Math.Min(Fiche.dateachat.Day, 30) - 1)) / 360
        Else
            Prorata = (13 - Fiche.dateachat.Month) / 12
        End If

        Dim Taux As Double = CalculerTauxResultant(Fiche.duree, Fiche.coefficient) / 100
        Dim Cumul As Double = 0
        Dim Annee As Integer = Fiche.dateachat.Year
        Dim AnneesRestantes As Double = Fiche.duree
        Do While Cumul < Base - 0.005 And Annee <= Exercice And Annee <= Cession.Year
            Dim Annuite As Double
            If Fiche.mode = "L" Then
                Annuite = Base / Fiche.duree * IIf(Annee = Fiche.dateachat.Year, Prorata, 1)
            Else
                ' dégressif, puis linéaire sur les années restantes quand il devient supérieur
                Annuite = Math.Max((Base - Cumul) * Taux, (Base - Cumul) / Math.Max(AnneesRestantes, 1)) * IIf(Annee = Fiche.dateachat.Year, Prorata, 1)
            End If
            If Annee = Cession.Year Then Annuite *= Cession.DayOfYear / IIf(Date.IsLeapYear(Annee), 366, 365)
            Annuite = Math.Min(Annuite, Base - Cumul)
            If Annee = Exercice Then
                Fiche.nombreannees = Annee - Fiche.dateachat.Year + 1
                Fiche.amortissementannee(1).cumulanterieur = Cumul
                Fiche.amortissementannee(1).amortissement = Annuite
                Fiche.amortissementannee(1).residuelle = Base - Cumul - Annuite
                Fiche.amortissementannee(1).divers = Annuite * (100 - Fiche.pourcentage) / 100
            End If
            Cumul += Annuite
            AnneesRestantes -= IIf(Annee = Fiche.dateachat.Year, Prorata, 1)
            Annee += 1
        Loop
    End Sub

End Module
