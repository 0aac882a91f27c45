Imports Valreren.Kernel
Imports Valreren.Skin1

''' <summary>
''' The shared "Programme" collection makes xUnit run these tests one at a time alongside the other
''' classes in it, since all of them change the global Params state and the user databases.
''' </summary>
<Collection("Programme")>
Public Class DemarrageTests

    <Fact>
    Public Sub La_demonstration_n_ouvre_que_les_utilisateurs_0_et_1()
        ' au démarrage, l'utilisateur de démonstration a été créé ; seuls 0 et 1 s'ouvrent
        Assert.Equal(1, OutilsBD.CompterElements("select * from agfuser where num = 1", Params.iSysteme.Base))
        Assert.True(Protection.VerifierUtilisateur(1))
        ' The refusal of user 2 is read from the messages that Dialogues.Pendant collects while
        ' the call runs, so exactly one Err00082 is expected.
        Dim Messages = Dialogues.Pendant(Sub() Assert.False(Protection.VerifierUtilisateur(2)))
        Assert.Equal({Ressources.LireChaine("Err00082")}, Messages)
    End Sub

    ''' <summary>La case « Ne plus afficher ces astuces au démarrage » de l'astuce du jour vaut encore au démarrage suivant.</summary>
    <Fact>
    Public Sub Ne_plus_afficher_les_astuces_vaut_encore_au_demarrage_suivant()
        ' Ticking the box stores the choice in user 0's data, so the Finally restores the
        ' delivered base for the tests that follow.
        Try
            Dim f As New frmLSV(frmLSV.MODE.ModeAvecCheckbox)
            f.Show()
            CType(f.Controls.Find("cbNePasAfficher", True)(0), CheckBox).Checked = True
            f.Close()
            ' Reloading user 0 from its base proves that the choice was saved, not just held by
            ' the closed form.
            Assert.True(Params.ChargerParametresUtilisateur(0))
            Assert.True(Params.iUtilisateur.NePasAfficherLSV)
        Finally
            Programme.RemettreBaseLivree()
        End Try
    End Sub

    <Fact>
    Public Sub La_demonstration_s_arrete_apres_six_mois_et_avant_les_ecritures_de_fin_d_annee()
        ' On the delivered data neither limit is reached, so both checks return False without
        ' showing any message.
        Assert.False(Protection.VerifierLimite(Protection.eTypeLimite.Six, "Err00082"))
        Assert.False(Protection.VerifierLimite(Protection.eTypeLimite.NbEcrituresGenerees, "Err00082"))
        ' A draft entry dated 15 July 2026 goes past six months and lies in the checked period.
        ' Both checks then return True, and each shows Err00082 once, giving two identical
        ' messages.
        Dim Juillet As New OleDb.OleDbCommand("insert into agfbro (DAT, TYP, MTE, MON, CTP) values (?, 'D', 10, '2', '1')", Params.iUtilisateur.Base)
        Juillet.Parameters.AddWithValue("?", New Date(2026, 7, 15))
        Juillet.ExecuteNonQuery()
        Try
            Dim Messages = Dialogues.Pendant(Sub()
                                                 Assert.True(Protection.VerifierLimite(Protection.eTypeLimite.Six, "Err00082"))
                                                 Assert.True(Protection.VerifierLimite(Protection.eTypeLimite.ecrituresDansPeriode, "Err00082"))
                                             End Sub)
            Assert.Equal({Ressources.LireChaine("Err00082"), Ressources.LireChaine("Err00082")}, Messages)
        Finally
            ' This removes every draft entry dated after 30 June, which covers the inserted July
            ' row. The Access literal reads month first.
            Call New OleDb.OleDbCommand("delete from agfbro where DAT > #06/30/2026#", Params.iUtilisateur.Base).ExecuteNonQuery()
        End Try
    End Sub

    <Fact>
    Public Sub Le_demarrage_suivant_propose_le_dernier_utilisateur_ouvert()
        Try
            ' User 1 is created and loaded, then recorded as the last user opened, before the
            ' current user is cleared.
            OutilsUtilisateur.CreerBaseUtilisateur(1)
            Assert.True(Params.ChargerParametresUtilisateur(1))
            OutilsEcran.SauverDernierUtilisateurOuvert()
            ' au démarrage aucun utilisateur n'est chargé : tous sont proposés
            Params.iUtilisateur = New Params.ParametresUtilisateur
            Dim Liste As New ListBox
            ' The list selects the last user opened, and its entry begins with the two-digit user
            ' number.
            uiChoixUtilisateur.ChargerUtilisateurs(Liste)
            Assert.StartsWith("01 ", CStr(Liste.SelectedItem))
        Finally
            ' Reloading user 0 and recording it as the last opened leaves the startup state the
            ' other tests expect.
            Params.ChargerParametresUtilisateur(0)
            OutilsEcran.SauverDernierUtilisateurOuvert()
        End Try
    End Sub

End Class
