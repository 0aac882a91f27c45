Imports System.Reflection
Imports Microsoft.Reporting.WinForms
Imports Valreren.Kernel
Imports Valreren.Report
Imports Valreren.Skin1

''' <summary>
''' Les écrans de contrôle et de consultation ouverts comme le menu les ouvre, sur le jeu d'essai de l'utilisateur 0 :
''' interrogation, recherche, éditions de contrôle, journaux et livres, consultation des écritures comptabilisées.
''' Les écrans gardent leurs colonnes dans la base de l'utilisateur : chaque test part de la base livrée et la remet en
''' place à la fin.
''' </summary>
<Collection("Programme")>
Public Class ConsultationsTests
    Inherits SurLaBaseLivree

    ''' <summary>Un champ privé de l'écran (variable ou composant WithEvents).</summary>
    Friend Shared Function Champ(ByVal f As Object, ByVal Nom As String) As Object
        Dim p = f.GetType().GetProperty(Nom, BindingFlags.NonPublic Or BindingFlags.Instance)
        If p IsNot Nothing Then Return p.GetValue(f)
        Return f.GetType().GetField(Nom, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
    End Function

    ''' <summary>Appelle une procédure privée de l'écran (un gestionnaire d'événement).</summary>
    Friend Shared Sub Appeler(ByVal f As Object, ByVal Procedure As String, ByVal ParamArray Arguments() As Object)
        f.GetType().GetMethod(Procedure, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Public).Invoke(f, If(Arguments.Length = 0, Nothing, Arguments))
    End Sub

    ''' <summary>Tape un texte dans la zone d'un contrôle de saisie et termine la saisie.</summary>
    Friend Shared Sub Saisir(ByVal c As Control, ByVal Texte As String)
        c.Controls("Saisie").Text = Texte
        CType(c, OutilsEcran.IControleAg).agVerifierSaisie(True)
    End Sub

    ''' <summary>
    ''' Mène une action qui ouvre une fenêtre modale : Lire la lit, puis elle est fermée ; les boîtes de message sont
    ''' notées et fermées (Dialogues).
    ''' </summary>
    Friend Shared Function Modale(ByVal Action As Action, ByVal Lire As Action(Of Form)) As List(Of String)
        Dim lue = False
        Return Dialogues.Pendant(Sub() Dialogues.Fenetres(Action, Sub(f)
                                                                       ' la première fenêtre seulement
                                                                       If lue Then Return
                                                                       lue = True
                                                                       Lire(f)
                                                                       f.DialogResult = DialogResult.Cancel
                                                                   End Sub))
    End Function

    ''' <summary>Lance l'aperçu de l'écran (son bouton Aperçu) et rend ce que l'état a donné au viewer.</summary>
    Friend Shared Function Apercu(ByVal Ecran As Form) As LocalReport
        Dim lr As LocalReport = Nothing
        Dim m = Modale(Sub() Ecran.Controls.Find("CtrlPreviewPrint1", True).Cast(Of ctrlPreviewPrint)().First().agRaisePreview(),
                       Sub(f) lr = f.Controls.OfType(Of ReportViewer)().First().LocalReport)
        Assert.Empty(m)
        Return lr
    End Function

    ''' <summary>Les lignes de la source de données de l'état (la première s'il n'en a qu'une).</summary>
    Friend Shared Function Lignes(ByVal lr As LocalReport, Optional ByVal Source As String = Nothing) As List(Of DataRowView)
        Dim d = If(Source Is Nothing, lr.DataSources.First(), lr.DataSources.First(Function(x) x.Name = Source))
        Return CType(ListBindingHelper.GetList(d.Value), IList).Cast(Of DataRowView)().ToList()
    End Function

    ''' <summary>Ouvre l'écran, mène le test puis le ferme (un message à la fermeture ne bloque pas les tests).</summary>
    Friend Shared Sub Avec(Of T As Form)(ByVal Ecran As T, ByVal Test As Action(Of T))
        Ecran.Show()
        Try
            Test(Ecran)
        Finally
            Dialogues.Pendant(Sub() Ecran.Close())
        End Try
    End Sub

    <Fact>
    Public Sub L_interrogation_par_compte_cumule_depuis_le_report_et_ses_totaux_le_reprennent()
        Avec(New frmInterrogationCompteRubrique(OutilsCompta.eEcritures.Toutes),
             Sub(f)
                 Zone(Of CheckBox)(f, "cbCPT").Checked = True
                 Saisir(Zone(Of Control)(f, "cCPT"), "700000")
                 Appeler(f, "TimerRecherche_Tick", Nothing, EventArgs.Empty)
                 ' 3 actes du brouillard et 2 recettes comptabilisées, cumulés par date depuis le report
                 Dim dg = Zone(Of DataGridView)(f, "dg")
                 Dim report As Double = Champ(f, "m_reportreel")
                 Assert.Equal(5, dg.Rows.Count)
                 Assert.Equal(report + 280, CDbl(CType(dg.Rows(4).DataBoundItem, DataRowView)("CUMULR")), 2)
                 Dim totaux As DataTable = Nothing
                 Modale(Sub() Appeler(f, "CtrlTotaux1_agTclick"), Sub(t) totaux = Zone(Of DataGridView)(t, "dg").DataSource)
                 Assert.Equal({report, 280, report + 280}, totaux.Rows.Cast(Of DataRow).Select(Function(r) CDbl(r("MT1"))).ToArray())
                 ' en brouillard seul, les seuls actes du brouillard
                 Zone(Of RadioButton)(f, "rbBRO").Checked = True
                 Appeler(f, "TimerRecherche_Tick", Nothing, EventArgs.Empty)
                 Assert.Equal(3, dg.Rows.Count)
             End Sub)
    End Sub

    <Fact>
    Public Sub La_recherche_sur_le_libelle_trouve_brouillard_et_validees_et_les_imprime()
        Avec(New frmRechercheEcritures(OutilsCompta.eEcritures.Toutes),
             Sub(f)
                 Saisir(Zone(Of Control)(f, "cLIB"), "Luc")
                 Appeler(f, "TimerRecherche_Tick", Nothing, EventArgs.Empty)
                 ' l'acte du brouillard (sans marque) et la recette comptabilisée (marque de validation)
                 Dim t As DataTable = Champ(f, "m_tablerecherche")
                 Assert.Equal({"", Params.iCompta.CaractereValidation}, t.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("V"))).ToArray())
                 Assert.Equal(90.0, t.Rows.Cast(Of DataRow).Sum(Function(r) CDbl(r("MTET"))), 2)
                 Dim lr = Apercu(f)
                 Assert.Equal({"Bernard Luc", "Bernard Luc"}, Lignes(lr).Select(Function(r) CStr(r("LIB"))).ToArray())
                 ' un montant seul cherche ce montant exact
                 Zone(Of CheckBox)(f, "cbLIB").Checked = False
                 Zone(Of CheckBox)(f, "cbMTE").Checked = True
                 Saisir(Zone(Of Control)(f, "cMTE1"), "850")
                 Appeler(f, "TimerRecherche_Tick", Nothing, EventArgs.Empty)
                 Assert.Equal("Loyer du cabinet - janvier", t.Rows.Cast(Of DataRow).Single()("LIB"))
             End Sub)
    End Sub

    <Fact>
    Public Sub Les_editions_de_controle_reprennent_les_depenses_recettes_et_actes_du_brouillard()
        Dim Edition = Function(m As frmEditionSelectionDates.eMode) As List(Of DataRowView)
                          Dim l As List(Of DataRowView) = Nothing
                          Avec(New frmEditionSelectionDates(m, ""), Sub(f) l = Lignes(Apercu(f)))
                          Return l
                      End Function
        Dim depenses = Edition(frmEditionSelectionDates.eMode.ControleDepenses)
        Assert.Equal(969.9, depenses.Sum(Function(r) CDbl(r("MTE"))), 2)
        ' part professionnelle et part privée de chaque dépense
        Assert.Equal(depenses.Sum(Function(r) CDbl(r("MTE"))), depenses.Sum(Function(r) CDbl(r("MTF")) + CDbl(r("MTP"))), 2)
        Assert.Equal("Remboursement de frais de formation", Edition(frmEditionSelectionDates.eMode.ControleRecettes).Single()("LIB"))
        Dim actes = Edition(frmEditionSelectionDates.eMode.ControleActes)
        Assert.Equal(130.0, actes.Sum(Function(r) CDbl(r("MTE"))), 2)
        Assert.Equal(4, actes.Count)
    End Sub

    <Fact>
    Public Sub Le_journal_par_compte_de_tresorerie_et_les_livres_de_caisse_et_banques_donnent_les_ecritures_du_compte()
        For Each m In {frmJournalEcrituresParComptesTresorerie.eMode.Brouillard, frmJournalEcrituresParComptesTresorerie.eMode.LivresCaissesBanques}
            Avec(New frmJournalEcrituresParComptesTresorerie(m),
                 Sub(f)
                     Zone(Of ctrlCheckBox)(f, "CT1").agValue = True
                     Zone(Of RadioButton)(f, "det").Checked = True
                     Zone(Of RadioButton)(f, "pnt3").Checked = True
                     Dim lignesCT = Lignes(Apercu(f))
                     Assert.All(lignesCT, Sub(r) Assert.Equal("1", CStr(r("CTP"))))
                     ' brouillard : loyer, électricité, remboursement ; livres : plus les 4 écritures validées
                     Assert.Equal(If(m = frmJournalEcrituresParComptesTresorerie.eMode.Brouillard, 3, 7), lignesCT.Count)
                 End Sub)
        Next
    End Sub

    <Fact>
    Public Sub Le_journal_par_compte_de_nomenclature_et_le_grand_livre_donnent_les_ecritures_des_comptes()
        For Each m In {frmJournalEcrituresParComptesNomenclature.eMode.Brouillard, frmJournalEcrituresParComptesNomenclature.eMode.GrandLivreComptes}
            Avec(New frmJournalEcrituresParComptesNomenclature(m),
                 Sub(f)
                     Saisir(Zone(Of Control)(f, "cCPT1"), "700000")
                     Zone(Of RadioButton)(f, "det").Checked = True
                     Dim l = Lignes(Apercu(f))
                     Assert.Equal(If(m = frmJournalEcrituresParComptesNomenclature.eMode.Brouillard, 100.0, 280.0), l.Sum(Function(r) CDbl(r("MTE"))), 2)
                 End Sub)
        Next
    End Sub

    <Fact>
    Public Sub Le_grand_livre_par_rubrique_2035_donne_les_ecritures_de_la_rubrique()
        Avec(New frmJournalEcrituresParRubriques(frmJournalEcrituresParRubriques.eMode.GrandLivreComptes),
             Sub(f)
                 Saisir(Zone(Of Control)(f, "cRUB1"), "01")
                 Saisir(Zone(Of Control)(f, "cRUB2"), "01")
                 Zone(Of RadioButton)(f, "det").Checked = True
                 Dim l = Lignes(Apercu(f))
                 Assert.Equal(280.0, l.Sum(Function(r) CDbl(r("MTE"))), 2)
                 Assert.Equal(5, l.Count)
             End Sub)
    End Sub

    <Fact>
    Public Sub Le_journal_de_tresorerie_des_depenses_reprend_brouillard_et_validees()
        Avec(New frmJournalTresorerie(frmJournalTresorerie.eMode.Depenses),
             Sub(f)
                 Zone(Of RadioButton)(f, "bro_ecr2").Checked = True
                 Zone(Of RadioButton)(f, "rbDET").Checked = True
                 Dim l = Lignes(Apercu(f))
                 Assert.Equal(2539.9, l.Sum(Function(r) CDbl(r("MTE"))), 2)
                 Assert.Equal(l.OrderBy(Function(r) CDate(r("DAT"))).Select(Function(r) r("ID")), l.Select(Function(r) r("ID")))
             End Sub)
    End Sub

    <Fact>
    Public Sub Les_depenses_comptabilisees_se_consultent_sans_ajout_ni_modification()
        Avec(New frmBrouillardDepenses(OutilsCompta.eEcritures.EcrituresValidees),
             Sub(f)
                 Dim dg = Zone(Of DataGridView)(f, "dg")
                 Assert.Equal({"Cotisation URSSAF", "Assurance responsabilité civile"}, dg.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(CType(r.DataBoundItem, DataRowView)("LIB"))).ToArray())
                 Assert.False(Zone(Of Control)(f, "CtrlAMS1").Visible)
                 Assert.Matches("^2 +1 570,00 €$", Zone(Of Label)(f, "lblTotal").Text)
             End Sub)
    End Sub

End Class
