Imports Microsoft.Reporting.WinForms
Imports Valreren.Kernel
Imports Valreren.Report
Imports Valreren.Skin1

''' <summary>
''' Les états chargés par leur propre code sur le jeu d'essai : ce qu'ils donnent au ReportViewer
''' (lignes et paramètres), atteints par leur écran de sélection quand il existe.
''' </summary>
<Collection("Programme")>
Public Class EtatsTests

    ''' <summary>Affiche l'état (son Load règle les paramètres) et rend ce qu'il a donné au viewer.</summary>
    Private Shared Function Rapport(ByVal Etat As Form) As LocalReport
        Etat.Show()
        Dim lr = Etat.Controls.OfType(Of ReportViewer)().First().LocalReport
        Etat.Close()
        Return lr
    End Function

    ''' <summary>Mène une action ; l'état qu'elle ouvre en modal est lu puis fermé (Nothing si elle n'en ouvre pas).</summary>
    Private Shared Function EtatOuvert(ByVal Action As Action) As LocalReport
        Dim lr As LocalReport = Nothing
        Dialogues.Fenetres(Action, Sub(f)
                                       Dim rv = f.Controls.OfType(Of ReportViewer)().FirstOrDefault()
                                       If rv IsNot Nothing Then lr = rv.LocalReport : f.DialogResult = DialogResult.Cancel
                                   End Sub)
        Return lr
    End Function

    ''' <summary>Lance l'aperçu d'un écran de sélection ; l'état qu'il ouvre en modal est lu puis fermé.</summary>
    Private Shared Function Apercu(ByVal Ecran As Form) As LocalReport
        Ecran.Show()
        Try
            Return EtatOuvert(Sub() Controle(Of ctrlPreviewPrint)(Ecran).agRaisePreview())
        Finally
            Ecran.Close()
        End Try
    End Function

    Private Shared Function Controle(Of T As Control)(ByVal c As Control) As T
        For Each e As Control In c.Controls
            If TypeOf e Is T Then Return e
            Dim r = Controle(Of T)(e)
            If r IsNot Nothing Then Return r
        Next
        Return Nothing
    End Function

    ''' <summary>Les lignes d'une source de données (table ou vue) dans l'ordre où l'état les reçoit.</summary>
    Private Shared Function LignesDe(ByVal lr As LocalReport, ByVal Source As String) As List(Of DataRowView)
        Return CType(ListBindingHelper.GetList(lr.DataSources.First(Function(d) d.Name = Source).Value), IList).Cast(Of DataRowView)().ToList()
    End Function

    <Fact>
    Public Sub La_balance_des_comptes_donne_les_soldes_du_jeu_d_essai()
        Dim d1 As New Date(2026, 1, 1), d2 As New Date(2026, 12, 31)
        Balances.EdiBac(d1, d2, True)
        Dim lr = Rapport(New Report.frmBalanceDesComptes(OutilsReport.eModeImpression.Apercu, Nothing, d1, d2, True, Balances.wfbac))

        Dim loyer = LignesDe(lr, "dtsBalanceDesComptes_DONNEES").Single(Function(r) r("cpt") = "613200")
        Assert.Equal(-850.0, CDbl(loyer("mvt")), 2)
        Assert.Equal("Période du 01/01/2026 au 31/12/2026", lr.GetParameters()("TITRE2").Values(0))
        Assert.Equal(Ressources.LireChaine("rptValidation4"), lr.GetParameters()("TITRE3").Values(0))
    End Sub

    <Fact>
    Public Sub Le_brouillon_2035_est_calcule_sur_l_exercice_en_cours()
        Dim ecran As New frmBrouillon2035
        Dim lr = Apercu(ecran)

        Dim ligne = LignesDe(lr, "dtsed2035_DONNEES").Single()
        ' recettes (ligne 7) : 280 d'honoraires et 45 de gains divers ; dépenses (ligne 33) arrondies à
        ' l'euro : 850 + 96 + 320 + 1 250 + 19 (part professionnelle de 23,50) = 2 535
        Assert.Equal(280.0, CDbl(ligne("MT01")))
        Assert.Equal(325.0, CDbl(ligne("MT07")))
        Assert.Equal(2535.0, CDbl(ligne("MT33")))
        Assert.Equal(-2210.0, CDbl(ligne("RESULTAT")))
        Assert.Equal("2026", lr.GetParameters()("Exercice").Values(0))
        Assert.Equal(Ressources.LireChaine("rptLib00040"), lr.GetParameters()("TITRE2").Values(0))
    End Sub

    ''' <summary>
    ''' Statistiques ▸ Chiffre d'affaires journalier ▸ Impression : l'écran de sélection ouvert par le menu, ses dates
    ''' tapées, son option et son bouton d'aperçu ; une période sans écriture ne donne que le message.
    ''' </summary>
    <Fact>
    Public Sub Le_chiffre_d_affaires_journalier_imprime_par_son_menu_reprend_actes_et_recettes_des_dates_tapees()
        Using w As New FenetrePrincipale("00")
            w.Menu("ImpressionToolStripMenuItem1").PerformClick()
            Dim ecran = w.Main.MdiChildren.OfType(Of frmEditionSelectionDates)().Single()
            Dim lr As LocalReport = Nothing
            Dim apercu = Function(Debut As String, Fin As String)
                             Zone(Of TextBox)(Zone(Of ctrlDate)(ecran, "DateDeb"), "Saisie").Text = Debut
                             Zone(Of TextBox)(Zone(Of ctrlDate)(ecran, "DateFin"), "Saisie").Text = Fin
                             Return Dialogues.Pendant(Sub() lr = EtatOuvert(Sub() Zone(Of Button)(ecran, "ButtonApercu").PerformClick())).ToList()
                         End Function

            Zone(Of CheckBox)(ecran, "cbOption").Checked = True
            Assert.Empty(apercu("05/01/2026", "08/01/2026"))
            ' par jour et compte de trésorerie, les actes et recettes du 05 au 08/01 : ni les dépenses du 05, ni l'apport
            ' personnel (rubrique 70) du 06, ni les actes du 03 et du 09
            Dim lignes = LignesDe(lr, "dtsCAJournalier_DONNEES")
            Assert.Equal({"Martin Jeanne", "Durand Paul", "Remise de chèques", "Bernard Luc"}, lignes.Select(Function(r) CStr(r("LIB"))))
            Assert.Equal(210.0, lignes.Sum(Function(r) CDbl(r("MTE"))), 2)
            Assert.Equal("Période du 05/01/2026 au 08/01/2026", lr.GetParameters()("TITRE2").Values(0))
            Assert.Equal("True", lr.GetParameters()("SANSDETAIL").Values(0))

            Assert.Equal({Ressources.LireChaine("ErrRptNoRecord")}, apercu("01/01/2020", "31/01/2020"))
            Assert.Null(lr)
        End Using
    End Sub

    <Fact>
    Public Sub Sans_tiers_payant_traite_l_edition_des_traites_ne_donne_que_le_message_aucune_donnee()
        ' aucun tiers payant traité dans le jeu d'essai
        Dim lr As LocalReport = Nothing
        Dim messages = Dialogues.Pendant(Sub() lr = Apercu(New frmEditionTP(frmEditionTP.eMode.Traites)))
        Assert.Null(lr)
        Assert.Equal({Ressources.LireChaine("ErrRptNoRecord")}, messages)
    End Sub

    ''' <summary>L'impression de la recherche d'écritures donne en sous-titre le brouillard ou les écritures validées cherchées.</summary>
    <Fact>
    Public Sub La_recherche_d_ecritures_imprime_le_sous_titre_des_ecritures_cherchees()
        Try
            For Each Cas In {(OutilsCompta.eEcritures.Brouillard, "rptValidation3"), (OutilsCompta.eEcritures.EcrituresValidees, "rptValidation1")}
                Dim Ecran As New frmRechercheEcritures(Cas.Item1)
                Ecran.Show()
                CType(Ecran.Controls.Find("cLIB", True)(0), ctrlSaisie).agValue = "Bernard"
                Ecran.GetType().GetMethod("TimerRecherche_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Ecran, {Ecran, EventArgs.Empty})
                Assert.Equal(Ressources.LireChaine(Cas.Item2), Apercu(Ecran).GetParameters()("TITRE5").Values(0))
            Next
        Finally
            Programme.RemettreBaseLivree()
        End Try
    End Sub

    <Fact>
    Public Sub La_reedition_d_une_remise_reprend_les_seules_pieces_remises_et_leur_banque()
        ' Une remise validée telle que la remise en banque l'écrit : retrait du compte des chèques,
        ' dépôt en banque, puis la pièce remise (pointée, relevé à la date de remise), un chèque du Crédit Agricole
        Dim remise As New Date(2026, 2, 2)
        Dim ecritures = {({"61", "6", "D", Params.iCompta.DefVirInterneRetrait, "#"}), ({"71", "1", "R", Params.iCompta.DefVirInterneApport, ""}), ({"01", "6", "A", "700000", "#"})}
        Try
            For Each l In ecritures
                Dim cmd As New OleDb.OleDbCommand("insert into AGFECR (DAT, RUB, CTP, MTE, LIB, TYP, CPT, PNT, MON, RLV, BQE) values (?, ?, ?, 25, 'Remise test', ?, ?, ?, '2', ?, 'CA')", Params.iUtilisateur.Base)
                For Each v As Object In {remise, l(0), l(1), l(2), l(3), l(4), If(l(2) = "R", CObj(DBNull.Value), remise)}
                    cmd.Parameters.AddWithValue("?", v)
                Next
                cmd.ExecuteNonQuery()
            Next
            Dim lr = Apercu(New Valreren.Skin1.Frmreeditionbordereau(Valreren.Skin1.Frmreeditionbordereau.eMODE.Depuismenusaisie))

            Dim pieces = LignesDe(lr, "dtsToutesEcritures_DONNEES")
            Assert.Equal("A", pieces.Single()("TYP"))
            ' la banque émettrice est imprimée sous son nom, comme à la première impression
            Assert.Equal("Crédit Agricole", pieces.Single()("LIBCPT"))
            Assert.Equal(Ressources.LireChaine("rptLib00025").Replace("%1", "02/02/2026"), lr.GetParameters()("TITRE3").Values(0))
        Finally
            Call New OleDb.OleDbCommand("delete from AGFECR where LIB = 'Remise test'", Params.iUtilisateur.Base).ExecuteNonQuery()
        End Try
    End Sub

    <Fact>
    Public Sub Le_detail_de_la_balance_de_cloture_groupe_les_ecritures_par_compte()
        TableauxOG.CalculerBalanceDeCloture(New Date(2026, 1, 1), True)
        Dim lr = Rapport(New frmBalanceDeClotureDetail(OutilsReport.eModeImpression.Apercu, Nothing, New Date(2026, 1, 1), True, TableauxOG.EcrituresBalanceDeCloture))

        Dim comptes = LignesDe(lr, "dtsBalanceDeClotureDetail_DONNEES").Select(Function(r) CStr(r("COMPTE"))).ToList()
        Assert.Equal(comptes.OrderBy(Function(c) c, StringComparer.Ordinal), comptes)
        Assert.StartsWith("Exercice 2026", lr.GetParameters()("TITRE1").Values(0))
    End Sub

    ''' <summary>Le chiffre d'affaires journalier et le détail de la balance de clôture : leur bouton de fermeture se dessine (son image) et ferme l'état.</summary>
    <Fact>
    Public Sub Les_etats_se_ferment_par_leur_bouton_dessine()
        TableauxOG.CalculerBalanceDeCloture(New Date(2026, 1, 1), True)
        For Each Etat As Form In {New frmEditionCAJournalier(OutilsReport.eModeImpression.Apercu, Nothing, New Date(2026, 1, 1), New Date(2026, 12, 31), False),
                                  New frmBalanceDeClotureDetail(OutilsReport.eModeImpression.Apercu, Nothing, New Date(2026, 1, 1), True, TableauxOG.EcrituresBalanceDeCloture)}
            Etat.Show()
            Dim Bouton = CType(Etat.CancelButton, Button)
            Bouton.DrawToBitmap(New Drawing.Bitmap(Bouton.Width, Bouton.Height), Bouton.ClientRectangle)
            Bouton.PerformClick()
            Assert.True(Etat.IsDisposed)
        Next
    End Sub

    <Fact>
    Public Sub La_liste_des_immobilisations_donne_les_amortissements_de_l_exercice()
        Dim lr = Rapport(New frmListeFichesImmo(OutilsReport.eModeImpression.Apercu, Nothing))

        ' ordinateur de 1 200 € acquis le 15/03/2025, linéaire sur 3 ans : 2025 au prorata
        Dim fiche = LignesDe(lr, "dtslisteimmos_DONNEES").First(Function(r) r("NUM") = "001")
        Assert.Equal(400.0, CDbl(fiche("ANNUITE")), 2)
        Assert.Equal(317.78, CDbl(fiche("CUMUL")), 2)
        Assert.Equal(482.22, CDbl(fiche("VALRES")), 2)
        Assert.Equal(Ressources.LireChaine("Titre00087"), lr.GetParameters()("TITRE").Values(0))
    End Sub

End Class
