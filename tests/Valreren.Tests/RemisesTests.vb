Imports Valreren.Kernel
Imports Valreren.Skin1
Imports Valreren.Tests.ConsultationsTests

''' <summary>
''' Remise en banque, tiers-payant (suivi et NOEMIE), validation du brouillard et pointage menés par leurs écrans
''' sur le jeu d'essai de l'utilisateur 0 ; chaque test part de la base livrée et la remet en place à la fin.
''' </summary>
<Collection("Programme")>
Public Class RemisesTests
    Inherits SurLaBaseLivree

    ''' <summary>
    ''' Every query passed in selects only IDs, so the count is the number of matching rows in the
    ''' current user's base.
    ''' </summary>
    Private Shared Function Compter(ByVal Sql As String) As Integer
        Return OutilsBD.CompterElements(Sql, Params.iUtilisateur.Base)
    End Function

    ''' <summary>L'écran suivant qu'un écran a ouvert (non modal).</summary>
    Private Shared Function Suite(Of T As Form)() As T
        ' Single throws if no instance or several are open. That is why each follow-on screen is
        ' closed in a Finally block before another test looks one up.
        Return Application.OpenForms.OfType(Of T)().Single()
    End Function

    <Fact>
    Public Sub La_remise_des_cheques_sort_les_pieces_du_brouillard_et_passe_retrait_et_depot()
        Avec(New frmRemiseEnBanque,
             Sub(f)
                 ' la recherche que l'ouverture lance, puis celle de la date de remise
                 Appeler(f, "TimerRecherche_Tick", Nothing, EventArgs.Empty)
                 Saisir(Zone(Of Control)(f, "cDAT"), "10/01/2026")
                 ' A second search after the date is entered applies that date. Exactly one cheque
                 ' row is expected.
                 Appeler(f, "TimerRecherche_Tick", Nothing, EventArgs.Empty)
                 Dim t As DataTable = Champ(f, "m_tablerecherche")
                 Assert.Equal("Durand Paul", t.Rows.Cast(Of DataRow).Single()("LIB"))
                 Appeler(f, "ctrlSelection_agBouton1Click")
                 ' Continue must show no message and opens frmRemiseEnBanqueSuite without a modal,
                 ' which Suite then finds.
                 Assert.Empty(Dialogues.Pendant(Sub() Appeler(f, "btnContinuer_agClick")))
                 Dim s = Suite(Of frmRemiseEnBanqueSuite)()
                 Try
                     ' le bordereau, puis la validation sur la banque
                     Appeler(s, "ctrlPS_agBouton2Click")
                     Dim bordereau = Lignes(Apercu(s))
                     ' The one deposit-slip line carries the 30 that the entries checked below
                     ' must also carry.
                     Assert.Equal(30.0, CDbl(bordereau.Single()("MTE")))
                     Appeler(s, "ctrlPS_agBouton2Click")
                     Assert.Empty(Dialogues.Pendant(Sub() Appeler(s, "ctrlValider_agClick")))
                 Finally
                     ' Closing in Finally keeps a later Suite lookup from finding two open
                     ' follow-on screens.
                     s.Close()
                 End Try
             End Sub)
        ' Piece 6 has left the AGFBRO draft journal.
        Assert.Equal(0, Compter("select ID from AGFBRO where ID = 6"))
        Dim r As DataRow = OutilsBD.LireTable("select * from AGFECR where LIB = 'Durand Paul'", Params.iUtilisateur.Base).Rows(0)
        ' The original entry is marked "#" and receives the deposit date as its statement date.
        Assert.Equal("#", r("PNT"))
        Assert.Equal(New Date(2026, 1, 10), r("RLV"))
        ' The deposit posts a pair of entries with the same reference: a 30 expense on cash
        ' account 6, rubric 61, to DefVirInterneRetrait...
        Assert.Equal(1, Compter("select ID from AGFECR where TYP = 'D' and RUB = '61' and CTP = '6' and MTE = 30 and REF = 'CH260110' and CPT = '" & Params.iCompta.DefVirInterneRetrait & "'"))
        ' ...and a matching 30 receipt on cash account 1, rubric 71, to DefVirInterneApport.
        Assert.Equal(1, Compter("select ID from AGFECR where TYP = 'R' and RUB = '71' and CTP = '1' and MTE = 30 and REF = 'CH260110' and CPT = '" & Params.iCompta.DefVirInterneApport & "'"))
    End Sub

    <Fact>
    Public Sub Le_suivi_du_tiers_payant_selectionne_ses_actes_et_les_regle_au_releve()
        Avec(New frmTraitementTP,
             Sub(f)
                 Saisir(Zone(Of Control)(f, "cTIE"), "CPAM")
                 ' The third-party code is typed before the search, so the search returns only
                 ' that third party's acts.
                 Appeler(f, "TimerRecherche_Tick", Nothing, EventArgs.Empty)
                 Dim t As DataTable = Champ(f, "m_tablerecherche")
                 Assert.Equal("Bernard Luc", t.Rows.Cast(Of DataRow).Single()("LIB"))
                 Appeler(f, "ctrlSelection_agBouton1Click")
                 Appeler(f, "btnContinuer_agClick")
                 Dim s = Suite(Of frmTraitementTPSuite)()
                 Try
                     ' le journal des actes sélectionnés, puis le relevé et l'écriture de paiement (choix par défaut)
                     Assert.Equal("Bernard Luc", Lignes(Apercu(s)).Single()("LIB"))
                     ' Three presses on the second button move from the journal of selected acts
                     ' through to the statement step, keeping the default choices.
                     For i = 1 To 3
                         Appeler(s, "ctrlPS_agBouton2Click")
                     Next
                     Saisir(Zone(Of Control)(s, "cRLV"), "31/01/2026")
                     ' Validating opens the payment entry screen, which Suite finds once s is
                     ' closed.
                     Appeler(s, "ctrlValider_agClick")
                 Finally
                     s.Close()
                 End Try
                 Dim paiement = Suite(Of frmSaisieDepensesRecettes)()
                 Assert.Empty(Dialogues.Pendant(Sub() Appeler(paiement, "CtrlEnregistrerAnnuler1_agEnregistrerclick")))
             End Sub)
        ' No piece for this third party is left in the draft journal.
        Assert.Equal(0, Compter("select ID from AGFBRO where TIE = 'CPAM'"))
        Assert.Equal(New Date(2026, 1, 31), OutilsBD.LireTable("select RLV from AGFECR where TIE = 'CPAM' and LIB = 'Bernard Luc'", Params.iUtilisateur.Base).Rows(0)("RLV"))
        ' The payment is a 30 receipt on DefCompteRecette, dated the statement date. Access date
        ' literals are written month/day/year.
        Assert.Equal(1, Compter("select ID from AGFBRO where TYP = 'R' and LIB = 'CPAM' and MTE = 30 and DAT = #01/31/2026# and CPT = '" & Params.iCompta.DefCompteRecette & "'"))
    End Sub

    <Fact>
    Public Sub NOEMIE_apparie_l_acte_attendu_et_son_paiement_et_les_passe_au_releve()
        ' le paiement du relevé NOEMIE n° RSP00042 de l'acte de Bernard Luc du 08/01/2026
        Dim cmd As New OleDb.OleDbCommand("insert into AGFBRO (DAT, RUB, CTP, MTE, PCT, LIB, TYP, CPT, ACT, TIE, MON, FLA, REF) values (?, '90', '9', -30, 100, 'Bernard Luc (RSP00042)', 'A', '900000', 'REG', 'CPAM', '2', '', '')", Params.iUtilisateur.Base)
        cmd.Parameters.AddWithValue("?", New Date(2026, 1, 8))
        cmd.ExecuteNonQuery()
        Avec(New frmTraitementNoemie,
             Sub(f)
                 Appeler(f, "TimerRecherche_Tick", Nothing, EventArgs.Empty)
                 ' The combo box is expected to show the statement number taken from that row.
                 Assert.Equal("RSP00042", Zone(Of ComboBox)(f, "cbRSP").Text)
                 ' l'acte et son paiement se compensent : tous deux présélectionnés
                 Dim t As DataTable = Champ(f, "m_tablerecherche")
                 ' A FLA value equal to CaractereSelection marks a row as preselected. Two rows
                 ' are selected because +30 and -30 net to zero.
                 Assert.Equal(2, t.Rows.Cast(Of DataRow).Count(Function(r) CStr(r("FLA")) = Params.iCompta.CaractereSelection))
                 Assert.Empty(Dialogues.Pendant(Sub() Appeler(f, "btnContinuer_agClick")))
                 Dim s = Suite(Of frmTraitementTPSuite)()
                 Try
                     ' Unlike the previous test, this one picks rbGENN instead of the default
                     ' option.
                     Zone(Of RadioButton)(s, "rbGENN").Checked = True
                     For i = 1 To 3
                         Appeler(s, "ctrlPS_agBouton2Click")
                     Next
                     Saisir(Zone(Of Control)(s, "cRLV"), "31/01/2026")
                     Assert.Empty(Dialogues.Pendant(Sub() Appeler(s, "ctrlValider_agClick")))
                 Finally
                     s.Close()
                 End Try
             End Sub)
        Assert.Equal(0, Compter("select ID from AGFBRO where TIE = 'CPAM'"))
        ' Both the act and its payment reach AGFECR with the statement date.
        Assert.Equal(2, Compter("select ID from AGFECR where TIE = 'CPAM' and RLV = #01/31/2026#"))
        ' le relevé suivant : l'acte de Roux Marie, payé 40 avec une reprise de 10 (ligne positive du relevé, comptée
        ' en paiement) ; les trois se compensent et sont présélectionnés
        For Each l In {(30, "C", "Roux Marie"), (-40, "REG", "Roux Marie (RSP00043)"), (10, "C", "Roux Marie (RSP00043)")}
            ' Each tuple is (amount, ACT, LIB). The three amounts 30 - 40 + 10 sum to zero, which
            ' is why all three are expected to offset each other.
            Dim Ligne As New OleDb.OleDbCommand("insert into AGFBRO (DAT, RUB, CTP, MTE, PCT, LIB, TYP, CPT, ACT, TIE, MON, FLA, REF) values (?, '90', '9', ?, 0, ?, 'A', '900000', ?, 'CPAM', '2', '', '')", Params.iUtilisateur.Base)
            ' OleDb binds "?" by position, so values are added in placeholder order (date, amount,
            ' LIB, ACT), not in tuple order.
            For Each v As Object In {New Date(2026, 2, 12), l.Item1, l.Item3, l.Item2}
                Ligne.Parameters.AddWithValue("?", v)
            Next
            Ligne.ExecuteNonQuery()
        Next
        Avec(New frmTraitementNoemie,
             Sub(f)
                 Appeler(f, "TimerRecherche_Tick", Nothing, EventArgs.Empty)
                 ' The newer statement, RSP00043, is the one offered.
                 Assert.Equal("RSP00043", Zone(Of ComboBox)(f, "cbRSP").Text)
                 Dim t As DataTable = Champ(f, "m_tablerecherche")
                 Assert.Equal(3, t.Rows.Cast(Of DataRow).Count(Function(r) CStr(r("FLA")) = Params.iCompta.CaractereSelection))
             End Sub)
    End Sub

    <Fact>
    Public Sub La_validation_du_brouillard_passe_depenses_recettes_actes_sans_tiers_cheques_et_cartes()
        Avec(New frmValidationEcritures,
             Sub(f)
                 For Each c In {"DEP", "REC", "CHEQ", "CB"}
                     ' Each suffix builds both control names, for example cbDEP and cDEP.
                     Zone(Of CheckBox)(f, "cb" & c).Checked = True
                     Saisir(Zone(Of Control)(f, "c" & c), "31/01/2026")
                 Next
                 ' Validation must show only message Msg000057.
                 Assert.Equal({Ressources.LireChaine("Msg000057", False)}, Dialogues.Pendant(Sub() Appeler(f, "ctrlValider_agClick")))
             End Sub)
        ' seul reste au brouillard l'acte en tiers payant
        Assert.Equal(8, CInt(OutilsBD.LireTable("select ID from AGFBRO", Params.iUtilisateur.Base).Rows.Cast(Of DataRow).Single()("ID")))
        ' After validation, AGFECR holds 12 entries in total.
        Assert.Equal(12, Compter("select ID from AGFECR"))
        Assert.Equal(1, Compter("select ID from AGFECR where LIB = 'Loyer du cabinet - janvier' and MTE = 850 and CPT = '613200'"))
    End Sub

    <Fact>
    Public Sub Le_pointage_coche_et_decoche_une_ecriture_et_suit_les_soldes()
        Avec(New frmPointage(OutilsCompta.eEcritures.Brouillard),
             Sub(f)
                 Dim compte = Zone(Of ctrlCpteTres)(f, "cCTP")
                 compte.agValue = "1"
                 ' agVerifierSaisie(True) completes the entry as if leaving the field, so account
                 ' 1 is in force before the search.
                 compte.agVerifierSaisie(True)
                 Appeler(f, "TimerRecherche_Tick", Nothing, EventArgs.Empty)
                 ' non pointées du compte 1 : 3 du brouillard et 2 validées ; pointées : ouverture 2 500, 1 250 et 500
                 Dim dg = Zone(Of DataGridView)(f, "dg")
                 Assert.Equal(5, dg.Rows.Count)
                 ' Spaces are stripped from the labels so that any grouping space in the
                 ' formatting does not affect the comparison.
                 Dim Soldes = Function() {"lblSoldeP", "lblSoldeN", "lblSoldeT"}.Select(Function(n) Zone(Of Label)(f, n).Text.Replace(" ", "")).ToArray()
                 ' Total = pointed + unpointed: 1750.00 + (-1101.40) = 648.60.
                 Assert.Equal({"1750,00€", "-1101,40€", "648,60€"}, Soldes())
                 Dim ligne = dg.Rows(0)
                 Dim rw As DataRow = CType(ligne.DataBoundItem, DataRowView).Row
                 ' Marque reads PNT from the table named in the row's TBL column, so it works for
                 ' draft rows and validated rows alike.
                 Dim Marque = Function() OutilsBD.LireElement("select PNT from " & rw("TBL") & " where ID = " & rw("ID"), Params.iUtilisateur.Base, Nothing)
                 Assert.Equal("Loyer du cabinet - janvier", rw("LIB"))
                 Appeler(f, "PointerEcriture", ligne, False, False)
                 Assert.Equal("#", Marque())
                 ' Pointing the 850 rent moves it between the two balances: 1750 - 850 = 900 and
                 ' -1101.40 + 850 = -251.40. The total is unchanged.
                 Assert.Equal({"900,00€", "-251,40€", "648,60€"}, Soldes())
                 ' A second call on the same row unpoints it, clearing the mark and bringing back
                 ' the first balances.
                 Appeler(f, "PointerEcriture", ligne, False, False)
                 Assert.Equal("", Marque())
                 Assert.Equal({"1750,00€", "-1101,40€", "648,60€"}, Soldes())
                 ' une écriture importée (ses zones vides enregistrées NULL, PNT compris) se coche et se décoche aussi
                 Dim Importee As New OleDb.OleDbCommand("insert into AGFBRO (DAT, RUB, CTP, MTE, PCT, LIB, TYP, CPT, MON) values (?, '20', '1', 40, 100, 'Eau du cabinet', 'D', '606100', '2')", Params.iUtilisateur.Base)
                 Importee.Parameters.AddWithValue("?", New Date(2026, 1, 25))
                 Importee.ExecuteNonQuery()
                 ' The search is run again so the newly inserted row appears in the grid.
                 Appeler(f, "TimerRecherche_Tick", Nothing, EventArgs.Empty)
                 ' The row is found by its label because its position in the grid is not known.
                 ligne = dg.Rows.Cast(Of DataGridViewRow).Single(Function(l) CType(l.DataBoundItem, DataRowView)("LIB") = "Eau du cabinet")
                 rw = CType(ligne.DataBoundItem, DataRowView).Row
                 Appeler(f, "PointerEcriture", ligne, False, False)
                 Assert.Equal("#", Marque())
                 Appeler(f, "PointerEcriture", ligne, False, False)
                 Assert.Equal("", Marque())
             End Sub)
    End Sub

End Class
