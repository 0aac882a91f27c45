Imports Valreren.Kernel

<Collection("Programme")>
Public Class DonneesTests

    <Fact>
    Public Sub Les_bases_livrees_chargent_l_utilisateur_0_et_ses_parametres()
        Assert.Equal(0, Params.iUtilisateur.Numero)
        Assert.Equal(2026, Params.iUtilisateur.ExerciceEC)
        Assert.Equal(1, Params.iCompta.PlanComptable)
        Assert.Equal(Protection.eVersion.Demo, Params.iSysteme.Version.TypeVersion)
    End Sub

End Class
