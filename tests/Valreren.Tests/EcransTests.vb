Imports System.IO
Imports Valreren.Kernel
Imports Valreren.Skin1

''' <summary>
''' Les écrans du fichier des patients, des emprunts, véhicules et frais de repas, des fiches d'immobilisations, du
''' choix de l'exercice et de la réorganisation : les règles qu'ils appliquent quand ils écrivent. Chaque test part
''' de la base livrée de l'utilisateur 0 et la remet en place à la fin.
''' </summary>
<Collection("Programme")>
Public Class EcransTests
    Inherits SurLaBaseLivree

    ''' <summary>
    ''' Fixed date of 5 March 2026, inside the 2026 exercise that EnregistrerRemboursement accepts.
    ''' In the Jet SQL checks below it is written #03/05/2026#, month first.
    ''' </summary>
    Private Shared ReadOnly Mars As New Date(2026, 3, 5)

    ''' <summary>
    ''' Every open MDI screen is closed and the main window hidden before the base class's Dispose
    ''' runs, so no screen left by one test is still open when the next test starts.
    ''' </summary>
    Public Overrides Sub Dispose()
        ' MdiChildren hands back an array, so closing forms inside the loop does not change the
        ' collection being walked.
        For Each f In Params.iSysteme.MainForm.MdiChildren
            f.Close()
        Next
        Params.iSysteme.MainForm.Hide()
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Counts the rows the query returns in the current user's base. The tests compare this count
    ''' with a fixed figure, or with a count taken before an action to see how many rows the action
    ''' wrote.
    ''' </summary>
    Private Shared Function Compter(ByVal sql As String) As Integer
        Return OutilsBD.CompterElements(sql, Params.iUtilisateur.Base)
    End Function

    ''' <summary>Clique le bouton Bouton du contrôle Controle de l'écran ; rend les messages affichés (réponse Oui).</summary>
    Private Shared Function Cliquer(ByVal f As Form, ByVal Controle As String, Optional ByVal Bouton As String = "Button1") As String()
        ' The control named Controle is found on the form first, then the button inside it, so a
        ' button inside a composite control can be clicked by its inner name. The click runs
        ' inside Dialogues.Pendant, which collects the messages shown meanwhile.
        Return Dialogues.Pendant(Sub() Zone(Of Button)(Zone(Of Control)(f, Controle), Bouton).PerformClick()).ToArray()
    End Function

    ''' <summary>
    ''' AjouterPatient returns an empty string on success and an error key otherwise. The blanks
    ''' around "  dupont marc " are removed and the first letter raised, giving "Dupont marc".
    ''' Adding the same name again, "2 Dupont" and the single letter "D" each bring a different key.
    ''' </summary>
    <Fact>
    Public Sub Un_patient_ajoute_se_retrouve_dans_la_liste_et_sa_suppression_le_marque()
        Assert.Equal("", frmListePatients.AjouterPatient("  dupont marc "))
        Assert.Equal(1, Compter("select * from agfnom where NOM = 'Dupont marc' and SUPPRIME = false"))
        Assert.Equal("ErrAjoutPatient3", frmListePatients.AjouterPatient("Dupont marc"))
        Assert.Equal("ErrAjoutPatient1", frmListePatients.AjouterPatient("2 Dupont"))
        Assert.Equal("ErrAjoutPatient2", frmListePatients.AjouterPatient("D"))

        ' Opened with the filter "du", the list must show exactly the two matching names. They are
        ' sorted before the comparison, so the grid's own order plays no part.
        Dim f As New frmListePatients(450, "du", frmListePatients.eMode.FichierPatients)
        f.Show()
        Dim liste = CType(f.Controls.Find("liste", True)(0), DataGridView)
        Assert.Equal(New String() {"Dupont marc", "Durand Paul"}, liste.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("colNOM").Value)).OrderBy(Function(s) s).ToArray())
        f.Close()

        Dim id As Integer = OutilsBD.LireElement("select ID from agfnom where NOM = 'Dupont marc'", Params.iUtilisateur.Base)
        ' Deleting keeps the row in agfnom and sets SUPPRIME to true, which the count by ID
        ' checks.
        frmListePatients.SupprimerPatient(id)
        Assert.Equal(1, Compter("select * from agfnom where ID = " & id & " and SUPPRIME = true"))
        ' un nom supprimé que l'on ajoute de nouveau est rétabli
        Assert.Equal("", frmListePatients.AjouterPatient("Dupont marc"))
        Assert.Equal(1, Compter("select * from agfnom where NOM = 'Dupont marc' and SUPPRIME = false"))
    End Sub

    ''' <summary>
    ''' Un clic droit sur l'en-tête d'une colonne ouvre une fois la recherche sur cette colonne ; la ligne trouvée devient
    ''' la ligne courante (la grille la montre) ; l'écran fermé, l'écran suivant a une recherche neuve.
    ''' </summary>
    <Fact>
    Public Sub La_recherche_d_une_grille_montre_la_ligne_trouvee_et_revient_sur_l_ecran_suivant()
        ' The two-digit format keeps text order equal to numeric order, and only Aa 20 to Aa 25
        ' contain "aa 2". The searches below walk through them: the first Next gives Aa 20, the
        ' second Aa 21, and Previous returns to Aa 20.
        For i = 1 To 25
            Assert.Equal("", frmListePatients.AjouterPatient("Aa " & i.ToString("00")))
        Next
        ' Simulates a right click on a column header. Row index -1 gives the header cell's
        ' rectangle, and its centre, found with integer division, is passed to the grid's
        ' protected OnMouseClick through reflection.
        Dim ClicDroit = Sub(Grille As DataGridView, Colonne As Integer)
                            Dim r = Grille.GetCellDisplayRectangle(Colonne, -1, False)
                            Grille.GetType().GetMethod("OnMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Grille, {New MouseEventArgs(MouseButtons.Right, 1, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0)})
                        End Sub
        Dim Patients As New frmListePatients(450, "", frmListePatients.eMode.FichierPatients)
        Patients.Show()
        Dim liste = Zone(Of DataGridView)(Patients, "liste")
        ClicDroit(liste, liste.Columns("colNOM").Index)
        ' The search form is read from the shared system object after the click; the assertion
        ' shows that the right click has shown it.
        Dim Premiere = Params.iSysteme.SearchForm
        Assert.True(Premiere.Visible)
        Dim Chercher = Sub(Texte As String) Zone(Of ComboBox)(Premiere, "cbRecherche").Text = Texte
        Dim Cliquer = Sub(Bouton As String) Zone(Of Button)(Premiere, Bouton).PerformClick()
        Chercher("mar")
        Cliquer("btnSuivant")
        Assert.Equal("Martin Jeanne", liste.CurrentCell.Value)
        ' The found row becomes the current cell and is scrolled to the top, so
        ' FirstDisplayedScrollingRowIndex equals its row index.
        Assert.Equal(liste.CurrentCell.RowIndex, liste.FirstDisplayedScrollingRowIndex)
        ' A second Next after the only match for "mar" must show the not-found message Msg000096
        ' and nothing else.
        Assert.Equal({Ressources.LireChaine("Msg000096", False)}, Dialogues.Pendant(Sub() Cliquer("btnSuivant")))
        Chercher("aa 2")
        Cliquer("btnSuivant")
        Cliquer("btnSuivant")
        Assert.Equal("Aa 21", liste.CurrentCell.Value)
        Cliquer("btnPrecedent")
        Assert.Equal("Aa 20", liste.CurrentCell.Value)
        Patients.Close()
        ' Closing the patient list also disposes its search form, so the search opened from the
        ' next screen is a new one.
        Assert.True(Premiere.IsDisposed)

        Dim Ecran As New frmRechercheEcritures()
        Ecran.Show()
        Zone(Of ctrlSaisie)(Ecran, "cLIB").agValue = "Bernard"
        ' Calling the screen's private timer handler through reflection runs the search at once
        ' instead of waiting for the timer to fire.
        Ecran.GetType().GetMethod("TimerRecherche_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Ecran, {Ecran, EventArgs.Empty})
        Dim dg = Zone(Of DataGridView)(Ecran, "dg")
        ' Only visible columns are kept, because a hidden column has no display rectangle to click
        ' in.
        Dim Colonnes = dg.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).Select(Function(c) c.Index).ToArray()
        ClicDroit(dg, Colonnes(0))
        Dim Recherche = Params.iSysteme.SearchForm
        Assert.True(Recherche.Visible)
        ' While the search is open on the first column, a right click on the second must reuse the
        ' same form. VisibleChanged reports it becoming visible exactly once, and that same object
        ' then points to dg and the second column.
        Dim Ouvertures As Integer = 0
        ' From here to the end of the method, the name Compter means this handler, not the shared
        ' counting function.
        Dim Compter As EventHandler = Sub() If Recherche.Visible Then Ouvertures += 1
        AddHandler Recherche.VisibleChanged, Compter
        ClicDroit(dg, Colonnes(1))
        RemoveHandler Recherche.VisibleChanged, Compter
        Assert.Equal(1, Ouvertures)
        Assert.Same(dg, Recherche.Grille)
        Assert.Equal(Colonnes(1), Recherche.Colonne)
        Ecran.Close()

        ' un montant tapé avec la virgule décimale, en début de champ, trouve ce montant
        Dim Depenses As New frmBrouillardDepenses(OutilsCompta.eEcritures.Brouillard)
        Depenses.Show()
        dg = Zone(Of DataGridView)(Depenses, "dg")
        ClicDroit(dg, dg.Columns("colMTE").Index)
        Recherche = Params.iSysteme.SearchForm
        ' The amount is typed with a decimal comma. No message may appear, and the found cell must
        ' hold 96.4 to two decimals.
        Zone(Of ComboBox)(Recherche, "cbRecherche").Text = "96,4"
        Assert.Empty(Dialogues.Pendant(Sub() Zone(Of Button)(Recherche, "btnSuivant").PerformClick()))
        Assert.Equal(96.4, CDbl(dg.CurrentCell.Value), 2)
        Depenses.Close()

        ' la colonne sans titre du suivi du tiers payant n'a pas de valeur : rien n'y est trouvé
        Dim Tiers As New frmTraitementTP()
        Tiers.Show()
        ConsultationsTests.Saisir(Zone(Of Control)(Tiers, "cTIE"), "CPAM")
        ConsultationsTests.Appeler(Tiers, "TimerRecherche_Tick", Nothing, EventArgs.Empty)
        dg = Zone(Of DataGridView)(Tiers, "dg")
        ' Column4 has no header text and no value. The search still attaches to that column, but
        ' "x" cannot be found there.
        ClicDroit(dg, dg.Columns("Column4").Index)
        Recherche = Params.iSysteme.SearchForm
        Assert.Equal(dg.Columns("Column4").Index, Recherche.Colonne)
        Zone(Of ComboBox)(Recherche, "cbRecherche").Text = "x"
        Assert.Equal({Ressources.LireChaine("Msg000096", False)}, Dialogues.Pendant(Sub() Zone(Of Button)(Recherche, "btnSuivant").PerformClick()))
        ' Closing the screen runs inside Dialogues.Pendant, so any message it raises is collected
        ' and answered instead of left waiting.
        Dialogues.Pendant(Sub() Tiers.Close())
    End Sub

    ''' <summary>
    ''' Saving through btn1 must raise no message and must write the address and the note into
    ''' agfadm. Bernard Luc's history then lists two acts from the delivered base.
    ''' </summary>
    <Fact>
    Public Sub La_fiche_administrative_d_un_nouveau_patient_s_enregistre_et_l_historique_montre_ses_actes()
        Assert.Equal("", frmListePatients.AjouterPatient("Leroy Anne"))
        Dim fiche As New frmficheAdministrative("Leroy Anne")
        fiche.Show()
        CType(fiche.Controls.Find("cADR1", True)(0), ctrlSaisie).agValue = "5 rue Pasteur"
        CType(fiche.Controls.Find("cRECTO", True)(0), TextBox).Text = "Allergie"
        Assert.Empty(Dialogues.Pendant(Sub() CType(fiche.Controls.Find("btn1", True)(0), Button).PerformClick()))
        Assert.Equal(1, Compter("select * from agfadm where NOM = 'Leroy Anne' and ADR1 = '5 rue Pasteur' and RECTO = 'Allergie'"))

        Dim histo As New frmHistoriqueActes("Bernard Luc")
        histo.Show()
        histo.Refresh()
        Assert.Equal(2, CType(histo.Controls.Find("dgv", True)(0), DataGridView).Rows.Count)
        histo.Close()

        ' un exercice archivé où la consultation portait un autre nom : chaque acte garde le nom de son exercice
        Directory.CreateDirectory(Path.Combine(Programme.Dossier, "00", "2025"))
        File.Copy(Path.Combine(Programme.Dossier, "livre", "valreren.mdb"), Path.Combine(Programme.Dossier, "00", "2025", "valreren.mdb"))
        ' The connection string is Params.iSysteme.Connexion with the archive's path appended.
        Using Archive As New OleDb.OleDbConnection(Params.iSysteme.Connexion & Path.Combine(Programme.Dossier, "00", "2025", "valreren.mdb"))
            Archive.Open()
            Call New OleDb.OleDbCommand("update agfsys set LIBELLE = 'Consultation G' where CLE = 'ACT' and CODE = 'C'", Archive).ExecuteNonQuery()
            Call New OleDb.OleDbCommand("update agfecr set DAT = #01/03/2025# where LIB = 'Bernard Luc'", Archive).ExecuteNonQuery()
        End Using
        ' Reloading user 0's parameters lets the program see the new archive before the history is
        ' opened again.
        Assert.True(Params.ChargerParametresUtilisateur(0))
        histo = New frmHistoriqueActes("Bernard Luc")
        histo.Show()
        ' Three rows are expected. The two acts of the current exercise keep "Consultation", while
        ' the act read from the 2025 copy carries that copy's own label, "Consultation G".
        Assert.Equal({"Consultation", "Consultation", "Consultation G"}, Zone(Of DataGridView)(histo, "dgv").Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Column2").Value)))
        histo.Close()
    End Sub

    ''' <summary>
    ''' An act in the brouillard under a name with no agfnom row, and a deleted patient who still
    ''' has acts, are both brought back by ReconstituerFichier; its return value, 2 here, counts
    ''' them. A deleted patient left without any act is removed, and her administrative sheet
    ''' erased.
    ''' </summary>
    <Fact>
    Public Sub La_reconstitution_reprend_les_noms_des_actes_et_efface_les_fiches_sans_nom()
        Dim cmd As New OleDb.OleDbCommand("insert into agfbro (DAT, RUB, CTP, MTE, PCT, LIB, TYP, CPT, MON) values (#03/02/2026#, '01', '0', 30, 100, 'Leroy Anne', 'A', '700000', '2')", Params.iUtilisateur.Base)
        cmd.ExecuteNonQuery()
        frmListePatients.SupprimerPatient(OutilsBD.LireElement("select ID from agfnom where NOM = 'Durand Paul'", Params.iUtilisateur.Base))
        ' Durand Paul, supprimé, a un acte : il revient ; Leroy Anne n'avait pas de fiche
        Assert.Equal(2, frmListePatients.ReconstituerFichier())
        Assert.Equal(1, Compter("select * from agfnom where NOM = 'Leroy Anne' and SUPPRIME = false"))
        Assert.Equal(5, Compter("select * from agfnom"))
        Assert.Equal(2, Compter("select * from agfadm"))

        frmListePatients.SupprimerPatient(OutilsBD.LireElement("select ID from agfnom where NOM = 'Martin Jeanne'", Params.iUtilisateur.Base))
        cmd = New OleDb.OleDbCommand("delete from agfbro where LIB = 'Martin Jeanne'", Params.iUtilisateur.Base)
        cmd.ExecuteNonQuery()
        ' Martin Jeanne, supprimée, n'a plus d'acte : elle n'est pas reprise et sa fiche administrative est effacée
        Assert.Equal(0, frmListePatients.ReconstituerFichier())
        ' This count has no SUPPRIME condition, so a result of 0 shows the row itself is gone from
        ' agfnom, not just flagged.
        Assert.Equal(0, Compter("select * from agfnom where NOM = 'Martin Jeanne'"))
        Assert.Equal(1, Compter("select * from agfadm"))
    End Sub

    <Fact>
    Public Sub Une_echeance_d_emprunt_saisie_a_l_ecran_donne_deux_depenses_du_brouillard()
        ' Brouillard rows before saving; an accepted instalment adds one row per non-zero part.
        Dim avant As Integer = Compter("select * from agfbro")
        Dim f = Ouvrir(New Frmsaisieemprunts(Frmsaisieemprunts.eMODE.Depuismenusaisie, Frmsaisieemprunts.eMODESAISIE.Modification))
        ' les intérêts sont proposés sur le premier compte des frais financiers
        Assert.Equal("627000", Zone(Of ctrlListe)(f, "cCPTINTERETS").agValue)
        Zone(Of ctrlDate)(f, "cDAT").agDateValue = Mars
        Zone(Of ctrlCpteTres)(f, "cCTP").agValue = "1"
        Zone(Of TextBox)(f, "txtLIB").Text = "Prêt du cabinet"
        Zone(Of ctrlListe)(f, "cCPTCAPITAL").agValue = "850200"
        Zone(Of ctrlMontant)(f, "cCAPITAL").agValue = 400
        Zone(Of ctrlMontant)(f, "cINTERETS").agValue = 52.3
        Dim Enregistree = {"L'échéance est enregistrée dans le brouillard des dépenses."}
        ' With 400 of capital and 52.30 of interest, one click writes two expense rows, which the
        ' counts below tell apart by account.
        Assert.Equal(Enregistree, Cliquer(f, "cEnregistrer"))
        ' rubrique et pourcentage viennent du compte ; même date, même compte de trésorerie
        Assert.Equal(1, Compter("select * from agfbro where CPT = '850200' and RUB = '62' and PCT = 0 and MTE = 400 and TYP = 'D' and CTP = '1' and LIB = 'Prêt du cabinet' and DAT = #03/05/2026#"))
        Assert.Equal(1, Compter("select * from agfbro where CPT = '627000' and RUB = '31' and PCT = 100 and MTE = 52.3 and TYP = 'D' and CTP = '1'"))
        Assert.Equal(avant + 2, Compter("select * from agfbro"))

        ' l'écran est remis à zéro : une part nulle n'écrit rien, deux parts nulles sont refusées
        Zone(Of ctrlMontant)(f, "cCAPITAL").agValue = 400
        Assert.Equal(Enregistree, Cliquer(f, "cEnregistrer"))
        Assert.Equal({"Saisissez la part de capital et la part d'intérêts de l'échéance."}, Cliquer(f, "cEnregistrer"))
        Assert.Equal(avant + 3, Compter("select * from agfbro"))

        ' une échéance refusée n'écrit rien du tout
        Assert.Equal(Ressources.LireChaine("Err00082", False), Frmsaisieemprunts.EnregistrerRemboursement(New Date(2026, 7, 1), "1", "Prêt", 400, "850200", 50, "627000"))
        Assert.Equal("La date doit appartenir à l'exercice 2026.", Frmsaisieemprunts.EnregistrerRemboursement(New Date(2025, 12, 5), "1", "Prêt", 400, "850200", 50, "627000"))
        Assert.Equal("Le compte 700000 n'est pas un compte de dépenses.", Frmsaisieemprunts.EnregistrerRemboursement(Mars, "1", "Prêt", 400, "850200", 50, "700000"))
        Assert.Equal("Compte inconnu dans la nomenclature : 999999", Frmsaisieemprunts.EnregistrerRemboursement(Mars, "1", "Prêt", 400, "999999", 50, "627000"))
        Assert.Equal("Compte de trésorerie inconnu : 3", Frmsaisieemprunts.EnregistrerRemboursement(Mars, "3", "Prêt", 400, "850200", 50, "627000"))
        Assert.Equal(avant + 3, Compter("select * from agfbro"))
    End Sub

    <Fact>
    Public Sub Les_kilometres_d_un_vehicule_deviennent_une_depense_au_tarif_de_sa_fiche()
        ' The expense account defaults to 625100. Saving again under the same name updates the
        ' agfsys row keyed VEH instead of adding one: 6 goes in VALEUR, 0.665 in MONTANT and the
        ' account in TEXTE.
        Dim f = Ouvrir(New Frmsaisievehicules(Frmsaisievehicules.eMODE.Depuismenusaisie))
        Assert.Equal("625100", Zone(Of ctrlListe)(f, "cCPT").agValue)
        Zone(Of TextBox)(f, "txtNOM").Text = "Clio AB-123-CD"
        Zone(Of NumericUpDown)(f, "nudCV").Value = 5
        Zone(Of ctrlMontant)(f, "cTAUX").agValue = 0.636
        Assert.Empty(Cliquer(f, "cFiche", "btn2"))
        ' la fiche modifiée est mise à jour, pas doublée
        Zone(Of NumericUpDown)(f, "nudCV").Value = 6
        Zone(Of ctrlMontant)(f, "cTAUX").agValue = 0.665
        Assert.Empty(Cliquer(f, "cFiche", "btn2"))
        Assert.Equal({"Clio AB-123-CD"}, Zone(Of ListBox)(f, "lstVehicules").Items.Cast(Of String).ToArray())
        Assert.Equal(1, Compter("select * from agfsys where CLE = 'VEH' and CODE = 'Clio AB-123-CD' and VALEUR = 6 and MONTANT = 0.665 and TEXTE = '625100'"))
        ' EnregistrerVehicule takes the name, the nudCV value, the rate per kilometre and the
        ' account. Each call here breaks one rule and returns its message.
        Assert.Equal("Le nom du véhicule est obligatoire.", Frmsaisievehicules.EnregistrerVehicule("", 5, 0.6, "625100"))
        Assert.Equal("Le tarif au kilomètre doit être positif.", Frmsaisievehicules.EnregistrerVehicule("Kangoo", 5, 0, "625100"))
        Assert.Equal("Le compte des frais doit être un compte de dépenses de la nomenclature.", Frmsaisievehicules.EnregistrerVehicule("Kangoo", 5, 0.6, "700000"))

        ' les kilomètres du véhicule choisi, en opérations diverses (trésorerie 9)
        Zone(Of ctrlDate)(f, "cDAT").agDateValue = Mars
        ' 1000 km at the sheet's rate of 0.665 give 665. The amount is written on 625100 with
        ' rubric 23, 100 percent, treasury 9 and reference KM.
        Zone(Of NumericUpDown)(f, "nudKM").Value = 1000
        Assert.Equal({"Les frais kilométriques sont enregistrés dans le brouillard des dépenses."}, Cliquer(f, "cGenerer"))
        Assert.Equal(1, Compter("select * from agfbro where CPT = '625100' and RUB = '23' and PCT = 100 and MTE = 665 and CTP = '9' and TYP = 'D' and REF = 'KM'"))
        ' les kilomètres sont remis à zéro : un nouvel enregistrement est refusé
        Assert.Equal({"Le nombre de kilomètres doit être positif."}, Cliquer(f, "cGenerer"))
        ' Only a vehicle with a saved sheet can be charged, and every call for Kangoo above was
        ' refused.
        Assert.Equal("Choisissez un véhicule enregistré.", Frmsaisievehicules.EnregistrerFraisKilometriques("Kangoo", Mars, 1000, "9"))

        ' btn3 asks for confirmation, which Cliquer answers Yes, so the sheet is deleted and
        ' LireVehicules returns no row.
        Assert.Equal({"Voulez-vous supprimer la fiche du véhicule Clio AB-123-CD ?"}, Cliquer(f, "cFiche", "btn3"))
        Assert.Equal(0, Frmsaisievehicules.LireVehicules().Rows.Count)
    End Sub

    <Fact>
    Public Sub Un_repas_est_une_depense_a_zero_pour_cent_sur_le_compte_des_repas()
        Dim f = Ouvrir(New Frmsaisiefraisrepas)
        Zone(Of ctrlListe)(f, "cCPTREPAS").agValue = "601000"
        Zone(Of ctrlListe)(f, "cCPTDEDUCTIBLE").agValue = "615000"
        Zone(Of ctrlDate)(f, "cDAT").agDateValue = Mars
        Zone(Of ctrlMontant)(f, "cMTE").agValue = 17.5
        Zone(Of ctrlCpteTres)(f, "cCTP").agValue = "1"
        Zone(Of TextBox)(f, "txtLIB").Text = "Repas"
        Assert.Empty(Cliquer(f, "cAjouter"))
        ' The meal is written on the chosen meals account at 0 percent with rubric 08. The cumul
        ' label then counts the exercise's meals on that account: 1, for 17.50.
        Assert.Equal(1, Compter("select * from agfbro where CPT = '601000' and PCT = 0 and MTE = 17.5 and TYP = 'D' and RUB = '08' and CTP = '1' and LIB = 'Repas'"))
        Assert.Equal("Repas de l'exercice sur ce compte : 1, pour " & OutilsConv.MontantPourAffichage(17.5) & " €", Zone(Of Label)(f, "lblCumul").Text)
        ' les comptes choisis sont gardés pour la génération de fin d'exercice
        Assert.Equal("615000", Params.LireParametre(Params.iUtilisateur.Base, "agfsys6", "VAF", "REPAS100", Params.TypeParametre.Texte))
        ' le montant est remis à zéro : un nouvel ajout est refusé
        Assert.Equal({"Le montant doit être positif."}, Cliquer(f, "cAjouter"))

        ' ControlerComptesRepas refuses the same account given twice, and an account that is not
        ' an expense account, such as 700000.
        Assert.Equal("Le compte des repas et celui de la part déductible doivent être différents.", Frmsaisiefraisrepas.ControlerComptesRepas("601000", "601000"))
        Assert.Equal("Choisissez deux comptes de dépenses de la nomenclature.", Frmsaisiefraisrepas.ControlerComptesRepas("601000", "700000"))
    End Sub

    <Fact>
    Public Sub Une_fiche_d_immobilisation_compte_dans_le_tableau_des_amortissements()
        ' Each call builds a new 2026 annual depreciation report in preview mode and reads its
        ' MtDotation, so the value follows the sheets as they are saved or deleted.
        Dim dotation = Function() New Report.frmTableauAnnuelDesAmortissements(OutilsReport.eModeImpression.Apercu, Nothing, 2026).MtDotation
        Dim avant As Double = dotation()
        Dim f = Ouvrir(New frmFichesImmobilisations)
        ' Nouveau : une fiche vide, linéaire sur 5 ans à 100 %
        Assert.Empty(Cliquer(f, "cBoutons", "btn1"))
        Zone(Of TextBox)(f, "txtMAT").Text = "Échographe"
        Zone(Of TextBox)(f, "txtFOU").Text = "Medi"
        Zone(Of ctrlDate)(f, "cDAT").agDateValue = New Date(2026, 2, 1)
        Zone(Of ctrlMontant)(f, "cPRI").agValue = 3000
        Assert.Empty(Cliquer(f, "cBoutons", "btn2"))
        ' The new sheet receives the next free number, padded with zeros to three digits.
        Assert.Equal("003", Zone(Of Label)(f, "lblNUM").Text)
        ' With no base typed, AMO takes the price, 3000. The other defaults are 100 percent, 5
        ' years, coefficient 1, mode L and no cession date.
        Assert.Equal(1, Compter("select * from agfamo where NUM = '003' and MAT = 'Échographe' and FOU = 'Medi' and PRI = 3000 and AMO = 3000 and POU = 100 and DUR = 5 and COE = 1 and MOD6 = 'L' and CES is null and SUPPRIME = false"))
        ' linéaire sur 5 ans, prorata de 330 jours sur 360 la première année
        Assert.Equal(avant + 550, dotation(), 2)

        ' Changing the base to 2000 and saving again rewrites sheet 003 in place: one row still
        ' carries that number.
        Zone(Of ctrlMontant)(f, "cAMO").agValue = 2000
        Assert.Empty(Cliquer(f, "cBoutons", "btn2"))
        Assert.Equal(1, Compter("select * from agfamo where NUM = '003'"))
        Assert.Equal(1, Compter("select * from agfamo where NUM = '003' and AMO = 2000"))
        ' Once deleted after confirmation, the sheet no longer counts in the annual total, yet
        ' number 003 is not handed out again: the next is 004.
        Assert.Equal({"Voulez-vous supprimer la fiche d'immobilisation 003  Échographe ?"}, Cliquer(f, "cBoutons", "btn3"))
        Assert.Equal(avant, dotation(), 2)
        Assert.Equal("004", frmFichesImmobilisations.ProchainNumero())

        Dim num As String = ""
        ' Every refused call returns its message and leaves num empty. The other calls break one
        ' rule each: a base of 4000 above the price of 3000, mode D with coefficient 1, a cession
        ' on 1 January before the 1 February acquisition, and a cession price of 500 with no
        ' cession date.
        Assert.Equal("La désignation est obligatoire.", frmFichesImmobilisations.EnregistrerFiche(num, "", "", New Date(2026, 2, 1), 3000, 0, 100, 5, "L", 1, Nothing, 0))
        Assert.Equal("La base amortissable doit être comprise entre 0 et le prix d'acquisition.", frmFichesImmobilisations.EnregistrerFiche(num, "Fauteuil", "", New Date(2026, 2, 1), 3000, 4000, 100, 5, "L", 1, Nothing, 0))
        Assert.Equal("Le coefficient dégressif doit être supérieur à 1.", frmFichesImmobilisations.EnregistrerFiche(num, "Fauteuil", "", New Date(2026, 2, 1), 3000, 0, 100, 5, "D", 1, Nothing, 0))
        Assert.Equal("La date de cession précède la date d'acquisition.", frmFichesImmobilisations.EnregistrerFiche(num, "Fauteuil", "", New Date(2026, 2, 1), 3000, 0, 100, 5, "L", 1, New Date(2026, 1, 1), 0))
        Assert.Equal("Un prix de cession demande une date de cession.", frmFichesImmobilisations.EnregistrerFiche(num, "Fauteuil", "", New Date(2026, 2, 1), 3000, 0, 100, 5, "L", 1, Nothing, 500))
        Assert.Equal("", num)

        ' le tableau annuel, année libre : une année mal tapée laisse l'aperçu et l'impression inactifs
        Dim Choix = Ouvrir(New frmEditionSelectionAnnee(frmEditionSelectionAnnee.eMode.TableauAnnuelAmortissements, "Aide00027", frmEditionSelectionAnnee.eModeDate.ToutesAnnees))
        ' "2O26" holds the letter O. After the LostFocus handler runs through reflection, the
        ' preview stays inactive.
        Zone(Of ComboBox)(Choix, "cmbAnnee").Text = "2O26"
        ConsultationsTests.Appeler(Choix, "cmbAnnee_LostFocus", Nothing, EventArgs.Empty)
        Assert.False(Zone(Of ctrlPreviewPrint)(Choix, "CtrlPreviewPrint1").agPreviewActif)
    End Sub

    <Fact>
    Public Sub La_remise_de_cheques_avertit_quand_le_plus_ancien_a_plus_de_14_jours()
        ' avec le chèque livré du 07/01, deux chèques plus récents : seul le plus ancien compte
        For Each d In {"#01/15/2026#", "#01/22/2026#"}
            ' The two cheques go on treasury account 6 with blank FLA and PNT; the date literals
            ' are month first.
            Call New OleDb.OleDbCommand("insert into agfbro (DAT, RUB, CTP, MTE, PCT, LIB, TYP, ACT, CPT, FLA, PNT, MON) values (" & d & ", '01', '6', 30, 100, 'Chèque', 'A', 'C', '700000', '', '', '2')", Params.iUtilisateur.Base).ExecuteNonQuery()
        Next
        Dim f As New frmRemiseEnBanque
        f.Show()
        ' The screen is closed in Finally, so it does not stay open when an assertion fails.
        Try
            Dim t = f.GetType()
            Dim Appeler = Sub(nom As String, args() As Object) t.GetMethod(nom, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, args)
            ' On 31 January the delivered cheque of 7 January is 24 days old, above 14, so a
            ' single warning, Msg000054, is expected.
            CType(f.Controls.Find("cDAT", True)(0), ctrlDate).agDateValue = New Date(2026, 1, 31)
            Appeler("TimerRecherche_Tick", {Nothing, Nothing})
            Appeler("ctrlSelection_agBouton1Click", {})
            ' Three rows are shown: the delivered cheque and the two inserted ones.
            Assert.Equal(3, CType(f.Controls.Find("dg", True)(0), DataGridView).Rows.Count)
            ' Non : la remise s'arrête là
            Dim messages = Dialogues.Pendant(Sub() Appeler("btnContinuer_agClick", {}), DialogResult.No)
            Assert.Equal({Ressources.LireChaine("Msg000054", False)}, messages)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Le_choix_de_l_exercice_ouvre_l_archive_choisie_et_revient_a_l_exercice_en_cours()
        Directory.CreateDirectory(Path.Combine(Programme.Dossier, "00", "2025"))
        File.Copy(Path.Combine(Programme.Dossier, "livre", "valreren.mdb"), Path.Combine(Programme.Dossier, "00", "2025", "valreren.mdb"))
        ' Reloading parameters after copying the archive lets the exercise list offer 2025.
        Assert.True(Params.ChargerParametresUtilisateur(0))
        ' le dialogue ouvert comme le menu Système l'ouvre : la ligne choisie, puis OK ; rend la ligne présélectionnée
        Dim Choisir = Function(Ligne As Integer) As Integer
                          Dim Preselection As Integer = -1
                          Dim Resultat As DialogResult
                          Dialogues.Fenetres(Sub() Resultat = New frmChangementExercice().ShowDialog(),
                                             Sub(d)
                                                 If Preselection >= 0 Then Return
                                                 Dim Liste = Zone(Of ListBox)(d, "lstExercices")
                                                 Assert.Equal({"Exercice en cours", "Exercice 2025 (archivé)"}, Liste.Items.Cast(Of String).ToArray())
                                                 Preselection = Liste.SelectedIndex
                                                 Liste.SelectedIndex = Ligne
                                                 Zone(Of Button)(Zone(Of Control)(d, "ctrlOuvrir"), "Button1").PerformClick()
                                             End Sub)
                          Assert.Equal(DialogResult.OK, Resultat)
                          Return Preselection
                      End Function
        Assert.Equal(0, Choisir(1))
        Assert.True(Params.iUtilisateur.ModeArchive)
        Assert.Equal(2025, Params.iUtilisateur.ExerciceArchiveEC)
        ' l'archive ouverte est présélectionnée ; la première ligne revient à l'exercice en cours
        Assert.Equal(1, Choisir(0))
        Assert.False(Params.iUtilisateur.ModeArchive)
        Assert.Equal(2026, Params.iUtilisateur.ExerciceEC)

        ' un exercice sans base : le message de l'erreur de Jet, et l'exercice en cours reste ouvert
        Dim ok As Boolean = True
        ' For a year with no base, ChangerExercice returns False and shows one message, headed by
        ' the program's error text and the Jet error number 3024. The current exercise stays open.
        Dim messages = Dialogues.Pendant(Sub() ok = frmChangementExercice.ChangerExercice(2019))
        Assert.False(ok)
        Assert.StartsWith("Valreren a rencontré une erreur" & vbCrLf & vbCrLf & "Erreur : 3024" & vbCrLf, Assert.Single(messages))
        Assert.False(Params.iUtilisateur.ModeArchive)
        Assert.Equal(2026, Params.iUtilisateur.ExerciceEC)
    End Sub

    <Fact>
    Public Sub La_reorganisation_supprime_les_ecritures_sans_date_et_montre_son_journal()
        ' The inserted brouillard row has no DAT.
        Dim cmd As New OleDb.OleDbCommand("insert into agfbro (RUB, CTP, MTE, PCT, LIB, TYP, CPT, MON) values ('08', '1', 10, 100, 'Sans date', 'D', '601000', '2')", Params.iUtilisateur.Base)
        cmd.ExecuteNonQuery()
        Dim journal As String = ""
        ' Reorganiser returns its log, which mentions compacting, and shows no message. Afterwards
        ' no row without a date is left, and the brouillard holds 8 rows.
        Assert.Empty(Dialogues.Pendant(Sub() journal = frmReorganisationFichiers.Reorganiser()))
        Assert.Contains("Compactage", journal)
        Assert.Equal(0, Compter("select * from agfbro where DAT is null"))
        Assert.Equal(8, Compter("select * from agfbro"))
    End Sub

End Class
