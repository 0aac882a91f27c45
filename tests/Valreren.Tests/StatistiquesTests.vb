Imports Microsoft.Reporting.WinForms
Imports Valreren.Kernel
Imports Valreren.Skin1

''' <summary>
''' Les fiches d'immobilisations imprimées et les statistiques des actes sur le jeu d'essai (janvier 2026 :
''' consultations C et visite V, au brouillard et validées), atteintes par les écrans que leurs menus ouvrent.
''' </summary>
<Collection("Programme")>
Public Class StatistiquesTests

    ''' <summary>Fait l'action ; la fenêtre modale qu'elle ouvre (un état, les totaux) est lue par Lire puis fermée.</summary>
    Private Shared Function Modale(Of R)(ByVal Action As Action, ByVal Lire As Func(Of Form, R)) As R
        Dim lu As R = Nothing
        Dialogues.Fenetres(Action, Sub(f)
                                       lu = Lire(f)
                                       f.Close()
                                   End Sub)
        Return lu
    End Function

    ''' <summary>Les lignes de la fenêtre des totaux ouverte par l'action : libellé|nombre|coefficients|montant.</summary>
    Private Shared Function Totaux(ByVal Action As Action) As String()
        Return Modale(Action, Function(f) CType(Zone(Of DataGridView)(f, "dg").DataSource, DataTable).Rows.Cast(Of DataRow)() _
                                  .Select(Function(r) String.Join("|", r.ItemArray)).ToArray())
    End Function

    ''' <summary>L'état ouvert par l'action : ce qu'il a donné au viewer.</summary>
    Private Shared Function Rapport(ByVal Action As Action) As LocalReport
        Return Modale(Action, Function(f) f.Controls.OfType(Of ReportViewer)().First().LocalReport)
    End Function

    ''' <summary>Les lignes de l'unique source de l'état, dans l'ordre où il les reçoit.</summary>
    Private Shared Function Lignes(ByVal lr As LocalReport) As List(Of DataRowView)
        Return CType(ListBindingHelper.GetList(lr.DataSources.Single().Value), IList).Cast(Of DataRowView)().ToList()
    End Function

    ''' <summary>L'aperçu d'un écran de sélection de période ou d'année (affiché puis fermé) : l'état qu'il ouvre.</summary>
    Private Shared Function Apercu(ByVal Ecran As Form) As LocalReport
        Ecran.Show()
        Try
            Return Rapport(Sub() Zone(Of ctrlPreviewPrint)(Ecran, "CtrlPreviewPrint1").agRaisePreview())
        Finally
            Ecran.Close()
        End Try
    End Function

    <Fact>
    Public Sub Le_cumul_des_actes_par_type_d_acte_donne_nombre_coefficients_et_montant_de_la_periode()
        Dim f As New frmEditionSelectionDates(frmEditionSelectionDates.eMode.CumulActesParType, "rptTitre00013")
        f.Show()
        Dim Periode = Sub(d1 As Date, d2 As Date)
                          Zone(Of ctrlDate)(f, "DateDeb").agDateValue = d1
                          Zone(Of ctrlDate)(f, "DateFin").agDateValue = d2
                          Zone(Of ctrlPreviewPrint)(f, "CtrlPreviewPrint1").agRaisePreview()
                      End Sub
        Try
            ' janvier : C, 3 au brouillard et 1 validée de coefficient 2 ; V, 1 au brouillard
            Assert.Equal({"C Consultation|4|5|150", "V Visite à domicile|1|1|40", "Total|5|6|190"},
                         Totaux(Sub() Periode(New Date(2026, 1, 1), New Date(2026, 1, 31))))

            Dim messages = Dialogues.Pendant(Sub() Assert.Null(Totaux(Sub() Periode(New Date(2026, 5, 1), New Date(2026, 5, 31)))))
            Assert.Equal({Ressources.LireChaine("ErrRptNoRecord")}, messages)

            ' la fin avant le début est refusée : l'aperçu reste fermé
            Dialogues.Pendant(Sub() Assert.Null(Totaux(Sub() Periode(New Date(2026, 1, 31), New Date(2026, 1, 1)))))
            Assert.False(Zone(Of ctrlPreviewPrint)(f, "CtrlPreviewPrint1").agPreviewActif)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub L_edition_des_fiches_d_immobilisations_donne_chaque_fiche_de_l_exercice()
        Dim f As New frmEdition(frmEdition.eMode.EditionDesFichesImmo)
        f.Show()
        Dim lr = Rapport(Sub() Zone(Of Button)(f, "btn1").PerformClick())
        f.Close()

        Assert.Equal({"001", "002"}, Lignes(lr).Select(Function(r) CStr(r("NUM"))))
        ' table d'examen de 2 400 € acquise le 10/01/2026, linéaire sur 5 ans : 351 jours sur 360
        Assert.Equal(468.0, CDbl(Lignes(lr)(1)("ANNUITE")), 2)
        Assert.Equal(1932.0, CDbl(Lignes(lr)(1)("VALRES")), 2)
        Assert.Equal(Ressources.LireChaine("rptTitre00023"), lr.GetParameters()("TITRE").Values(0))
    End Sub

    <Fact>
    Public Sub Le_journal_d_activite_et_le_chiffre_d_affaires_se_parcourent_par_jour_avec_leurs_totaux()
        Dim f As New frmActiviteJournaliere(frmActiviteJournaliere.eMode.JournalActiviteMedicale)
        f.Show()
        Try
            Zone(Of ComboBox)(f, "cbMois").SelectedIndex = 0
            Zone(Of TabControl)(f, "TabControl1").SelectedIndex = 6
            ' 07/01 : deux consultations de deux patients ; le lendemain, l'acte en tiers payant
            Assert.Equal("2", Zone(Of Label)(f, "nbrePAT").Text)
            Assert.Equal({"C Consultation|2|2|60", "Total|2|2|60"}, Totaux(Sub() Zone(Of Button)(f, "T").PerformClick()))
            Zone(Of Button)(f, "btnNext").PerformClick()
            Assert.Equal("1", Zone(Of Label)(f, "nbreECR").Text)
            Assert.EndsWith("8 janvier 2026", f.Text, StringComparison.OrdinalIgnoreCase)
        Finally
            f.Close()
        End Try

        ' le chiffre d'affaires du 08/01 ajoute la remise de chèques validée (120 €) à cet acte
        f = New frmActiviteJournaliere(frmActiviteJournaliere.eMode.ChiffreAffairesJournalier)
        f.Show()
        Try
            Zone(Of ComboBox)(f, "cbMois").SelectedIndex = 0
            Zone(Of TabControl)(f, "TabControl1").SelectedIndex = 7
            Assert.Equal({"C Consultation|1|1|30", "CPAM Caisse primaire d'assurance maladie|1|1|30", "Total|2|2|150"},
                         Totaux(Sub() Zone(Of Button)(f, "T").PerformClick()))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Le_journal_d_activite_medicale_d_une_periode_compte_actes_et_patients()
        Dim f As New frmEditionSelectionDates(frmEditionSelectionDates.eMode.JournalActiviteMedicale, "Aide00020")
        f.Show()
        Zone(Of ctrlDate)(f, "DateFin").agDateValue = New Date(2026, 1, 31)
        Dim lr = Apercu(f)

        ' actes du brouillard et validés, par date ; Bernard Luc, venu le 03/01 et le 08/01, compte deux fois
        Assert.Equal({2, 6, 5, 8, 7}, Lignes(lr).Select(Function(r) CInt(r("ID"))))
        Assert.Equal("5", lr.GetParameters()("NBTOTALACTES").Values(0))
        Assert.Equal("5", lr.GetParameters()("NBPATIENTS").Values(0))
        Assert.Equal("Période du 01/01/2026 au 31/01/2026", lr.GetParameters()("TITRE2").Values(0))
    End Sub

    <Fact>
    Public Sub Le_cumul_des_actes_par_compte_de_tresorerie_totalise_chaque_compte()
        Dim lr = Apercu(New frmEditionSelectionDates(frmEditionSelectionDates.eMode.CumulActesParCompte, "rptTitre00014"))

        Assert.Equal({"0|90", "6|30", "7|40", "9|30"}, Lignes(lr).Select(Function(r) r("CODE") & "|" & r("MONTANT")))
        Assert.Equal("Période du 01/01/2026 au 31/12/2026", lr.GetParameters()("TITRE3").Values(0))
    End Sub

    <Fact>
    Public Sub La_liste_des_actes_par_type_les_range_par_acte_puis_par_date()
        Dim lr = Apercu(New frmEditionSelectionDates(frmEditionSelectionDates.eMode.ListeActesParType, "rptTitre00026"))

        Assert.Equal({"C|2", "C|5", "C|6", "C|8", "V|7"}, Lignes(lr).Select(Function(r) r("ACT") & "|" & r("ID")))
        Assert.Equal("Visite à domicile", Lignes(lr).Last()("LIBCPT"))
        Assert.Equal(190.0, Lignes(lr).Sum(Function(r) CDbl(r("MTP"))), 2)
    End Sub

    <Fact>
    Public Sub Les_tableaux_annuels_cumulent_montants_nombres_et_coefficients_par_mois()
        Dim Tableau = Function(m As frmEditionSelectionAnnee.eMode)
                          Dim f As New frmEditionSelectionAnnee(m, "Titre00112", frmEditionSelectionAnnee.eModeDate.ExEnCoursEtExArchives)
                          f.Show()
                          ' l'année proposée est celle du jour : celle du jeu d'essai est choisie
                          Zone(Of ComboBox)(f, "cmbAnnee").Text = CStr(Params.iUtilisateur.ExerciceEC)
                          Return Lignes(Apercu(f))
                      End Function

        ' janvier, par compte de trésorerie
        Dim janvier = Tableau(frmEditionSelectionAnnee.eMode.TableauAnnuelParCompte).Single()
        Assert.Equal({90.0, 30.0, 40.0, 30.0, 190.0}, {"MD0", "MD6", "MD7", "MD9", "TOT"}.Select(Function(c) CDbl(janvier(c))))
        Assert.Equal({"C|4|4", "V|1|1"}, Tableau(frmEditionSelectionAnnee.eMode.TableauAnnuelCumulsActes).Select(Function(r) r("ACT") & "|" & r("01") & "|" & r("TOTAL")))
        Assert.Equal({"C|5|5", "V|1|1"}, Tableau(frmEditionSelectionAnnee.eMode.TableauAnnuelCumulsCoeff).Select(Function(r) r("ACT") & "|" & r("01") & "|" & r("TOTAL")))
    End Sub

End Class
