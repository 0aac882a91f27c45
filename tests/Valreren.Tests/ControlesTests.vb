Imports Valreren.Kernel
Imports Valreren.Skin1

''' <summary>
''' Les contrôles de saisie partagés, tels que les écrans les tiennent : le texte tapé dans leur zone
''' "Saisie", puis la fin de saisie (agVerifierSaisie(True), ce que fait leur sortie).
''' </summary>
<Collection("Programme")>
Public Class ControlesTests

    ''' <summary>Tape un texte dans la zone du contrôle et termine la saisie ; rend le message d'erreur émis.</summary>
    Private Shared Function Saisir(ByVal c As OutilsEcran.IControleAg, ByVal texte As String) As String
        Dim message As String = Nothing
        Dim h As OutilsEcran.IControleAg.agSaisieTermineeEventHandler = Sub(ctrl, erreur, modifiee) message = erreur
        AddHandler c.agSaisieTerminee, h
        CType(c, Control).Controls("Saisie").Text = texte
        c.agVerifierSaisie(True)
        RemoveHandler c.agSaisieTerminee, h
        Return message
    End Function

    ''' <summary>Clique le bouton d'un ctrlBoutonEncadre (ou le bouton lui-même).</summary>
    Private Shared Sub Cliquer(ByVal f As Control, ByVal nom As String)
        Dim c As Control = Zone(Of Control)(f, nom)
        If Not TypeOf c Is Button Then c = c.Controls.Find("Button1", True)(0)
        DirectCast(c, Button).PerformClick()
    End Sub

    Private Shared Function Chaine(ByVal id As String) As String
        Return Ressources.LireChaine(id, False)
    End Function

    <Fact>
    Public Sub Validation_du_brouillard_refuse_une_date_hors_exercice_avec_le_message_du_programme()
        Dim f As New frmValidationEcritures
        f.Show()
        Try
            Zone(Of CheckBox)(f, "cbDEP").Checked = True
            Dim cDEP = Zone(Of ctrlDate)(f, "cDEP")
            Assert.Equal(Chaine("ErrDateMin"), Saisir(cDEP, "31/12/" & (Params.iUtilisateur.ExerciceEC - 1)))
            Dim messages = Dialogues.Pendant(Sub() Cliquer(f, "ctrlContinuer"))
            Assert.Equal({Chaine("Err00004")}, messages)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Une_date_est_bornee_selon_son_mode_par_l_exercice_en_cours()
        Dim d As New ctrlDate With {.agMode = ctrlDate.eMode.ModeExerciceEnCoursAnneeEnCours, .agObligatoire = True}
        Dim ex As Integer = Params.iUtilisateur.ExerciceEC
        Dim derniere As Integer = Math.Max(ex, Now.Year)
        Assert.Equal(Chaine("ErrChampObligatoire"), Saisir(d, ""))
        Assert.Equal(Chaine("ErrDateInvalide"), Saisir(d, "31/02/" & ex))
        Assert.Equal(Chaine("ErrDateMin"), Saisir(d, "31/12/" & (ex - 1)))
        Assert.Equal(Chaine("ErrDateMax"), Saisir(d, "01/01/" & (derniere + 1)))
        ' Tapée sans séparateurs, la date est réécrite jj/mm/aaaa ; son littéral SQL est celui des requêtes.
        Assert.Equal("", Saisir(d, "3112" & derniere))
        Assert.Equal("31/12/" & derniere, d.agTextValue)
        Assert.Equal(New Date(derniere, 12, 31), d.agDateValue)
        Assert.Equal(OutilsConv.Date2DateSQL(New Date(derniere, 12, 31)), d.agSqlValue)

        d.agMode = ctrlDate.eMode.ModeToutesAnnees
        Assert.Equal("", Saisir(d, "15/06/1990"))
        d.agMode = ctrlDate.eMode.ModePasDateFuture
        d.agModeLibelle = ctrlDate.eModeLibelle.DureeEcoulee
        Assert.Equal(Chaine("ErrDateMax"), Saisir(d, Now.AddDays(1).ToString("dd/MM/yyyy")))
        Assert.Equal("", Saisir(d, Now.AddDays(-3).ToString("dd/MM/yyyy")))
        Assert.Equal(OutilsEcran.DureeEcoulee(Now.AddDays(-3), Now), d.agLibelle)
    End Sub

    <Fact>
    Public Sub Un_montant_respecte_ses_bornes_et_le_zero_interdit()
        ' Réglé comme le coefficient des paramètres de saisie.
        Dim m As New ctrlMontant With {.agCanBeZero = False, .agFormatValeur = "0.0", .agMaxValue = 999.9, .agMinValue = -99.9}
        Assert.Equal(Chaine("ErrMontantBornes").Replace("%1", Format(-99.9, "0.0")).Replace("%2", Format(999.9, "0.0")), Saisir(m, "1000"))
        Assert.Equal(Chaine("ErrMontantBornes").Replace("%1", Format(-99.9, "0.0")).Replace("%2", Format(999.9, "0.0")), Saisir(m, "-100"))
        Assert.Equal(Chaine("ErrMontantNul"), Saisir(m, "0"))
        Assert.Equal(Chaine("ErrMontantInvalide"), Saisir(m, "1,2,3"))
        Assert.Equal("", Saisir(m, "12.34"))
        Assert.Equal(12.3, m.agValue)
        m.agCanBeZero = True
        Assert.Equal("", Saisir(m, ""))
        Assert.Equal(0.0, m.agValue)
    End Sub

    <Fact>
    Public Sub La_calculatrice_d_un_montant_part_du_montant_et_y_ecrit_son_resultat()
        ' Réglé comme le montant d'une dépense : un opérateur tapé dans la zone ouvre la calculatrice, ses boutons cliqués
        Dim m As New ctrlMontant With {.agAvecCalculatrice = True}
        Dim saisie = m.Controls("Saisie")
        Dim calculer = Sub(texte As String, operateur As Char, boutons As String())
                           saisie.Text = texte
                           Dialogues.Fenetres(Sub() GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(saisie, {New KeyPressEventArgs(operateur)}),
                                              Sub(f)
                                                  For Each b In boutons
                                                      Zone(Of Button)(f, b).PerformClick()
                                                  Next
                                              End Sub)
                       End Sub
        ' 0 + 12, changé de signe, puis 3 : -123
        calculer("0", "+"c, {"b1", "b2", "plusmoins", "b3", "egal"})
        Assert.Equal("-123,00", saisie.Text)
        ' 100 x puis = sans second nombre : le montant reste
        calculer("100", "*"c, {"egal"})
        Assert.Equal("100,00", saisie.Text)
    End Sub

    <Fact>
    Public Sub Une_liste_obligatoire_refuse_le_vide_et_les_codes_hors_selection()
        Dim f As New frmJournalEcrituresParRubriques(frmJournalEcrituresParRubriques.eMode.Brouillard)
        f.Show()
        Try
            Dim cRUB1 = Zone(Of ctrlListe)(f, "cRUB1")
            Assert.Equal(Chaine("ErrChampObligatoire"), Saisir(cRUB1, ""))
            ' "04" est une ligne de total (CLE 'SIG'), exclue par la sélection de l'écran.
            Assert.Equal(Chaine("ErrCodeInconnu"), Saisir(cRUB1, "04"))
            Assert.Equal("", Saisir(cRUB1, "08"))
            Assert.Equal("Achats", cRUB1.agLibelle)
        Finally
            f.Close()
        End Try

        ' Les textes que les écrans comparent : banque inconnue admise sous son libellé, écriture type inconnue.
        Dim banque As New ctrlListe With {.agMode = ctrlListe.eMode.Banque}
        Assert.Equal("", Saisir(banque, "ZZ"))
        Assert.Equal(Chaine("LibBanqueInconnue"), banque.agLibelle)
        Dim ecr As New ctrlListe With {.agMode = ctrlListe.eMode.EcrituresTypesMAJ, .agObligatoire = True}
        Assert.Equal(Chaine("ErrEcritureTypeInconnue"), Saisir(ecr, "Abonnement internet"))
        Assert.Equal("", Saisir(ecr, "loyer du cabinet"))
        Assert.Equal("Loyer du cabinet", ecr.agValue)
        Dim cpt As New ctrlListe With {.agMode = ctrlListe.eMode.CompteNomenclature, .agSelection = "TYP = 'DEP'"}
        Assert.Equal(Chaine("ErrCodeInconnu"), Saisir(cpt, "700000"))
        Assert.Equal("", Saisir(cpt, Params.iCompta.DefAmortDotation))
        Assert.Equal("DEP", cpt.agTypeCompte)
        Assert.True(cpt.agPasDeReglement)
        Assert.Equal("9", cpt.agCompteTresorerie)
    End Sub

    <Fact>
    Public Sub Seuls_les_comptes_de_tresorerie_autorises_et_actifs_sont_admis()
        ' Réglé comme le compte de remise en banque : banques 1 à 4, pas de compte vide.
        Dim c As New ctrlCpteTres With {.agValeursAutorisees = "1234"}
        Dim choisir = Function(code As String) As String
                          Dim message As String = Nothing
                          AddHandler c.agSaisieTerminee, Sub(ctrl, erreur, modifiee) message = erreur
                          c.agValue = code
                          c.agVerifierSaisie(True)
                          Return message
                      End Function
        ' La liste offre les comptes autorisés qui ont un libellé (3 et 4 n'en ont pas : désactivés).
        Assert.Equal({"1 - Banque", "2 - CCP"}, CType(c.Controls("Saisie"), ComboBox).Items.Cast(Of String).Take(2).ToArray())
        Assert.Equal(Chaine("ErrChampObligatoire"), choisir(""))
        Assert.Equal(Chaine("ErrCodeInconnu"), choisir("0"))
        Assert.Equal(Chaine("ErrCodeInconnu"), choisir("3"))
        Assert.Equal("", choisir("1"))
        Assert.Equal("Banque", c.agLibelle)
        Assert.Equal(2500.0, c.agSoldeDebutEx)
        c.agValeursAutorisees = " 1234"
        c.agAutoriserLesDesactives = True
        Assert.Equal("", choisir(""))
        Assert.Equal("", choisir("3"))
    End Sub

End Class
