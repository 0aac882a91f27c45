Imports Valreren.Kernel
Imports Valreren.Skin1

<Collection("Programme")>
Public Class SaisieTests

    Private Shared Function Ligne(ByVal Table As String, ByVal Id As Integer) As DataRow
        Return OutilsBD.LireTable("select * from " & Table & " where ID = " & Id, Params.iUtilisateur.Base).Rows(0)
    End Function

    ''' <summary>Les colonnes d'une ligne, séparées par |.</summary>
    Private Shared Function Valeurs(ByVal r As DataRow, ByVal ParamArray Colonnes() As String) As String
        Return String.Join("|", Colonnes.Select(Function(c) CStr(r(c))))
    End Function

    Private Shared Function Compter(ByVal Sql As String) As Integer
        Return OutilsBD.CompterElements(Sql, Params.iUtilisateur.Base)
    End Function

    ''' <summary>Les écritures du brouillard enregistrées après l'ID Avant, dans l'ordre.</summary>
    Private Shared Function Nouvelles(ByVal Avant As Integer) As DataRow()
        Return OutilsBD.LireTable("select * from AGFBRO where ID > " & Avant & " order by ID", Params.iUtilisateur.Base).Rows.Cast(Of DataRow).ToArray()
    End Function

    Private Shared Function DernierId() As Integer
        Return OutilsBD.LireElement("select max(ID) from AGFBRO", Params.iUtilisateur.Base)
    End Function

    ''' <summary>Remplit des zones d'un écran (nom, valeur, nom, valeur...), clique son bouton Enregistrer et rend les messages affichés.</summary>
    Private Shared Function Enregistrer(ByVal f As Form, ByVal ParamArray Zones() As Object) As String()
        For i As Integer = 0 To Zones.Length - 1 Step 2
            Dim z As Object = Zone(Of Control)(f, CStr(Zones(i)))
            z.agValue = Zones(i + 1)
        Next
        Return Dialogues.Pendant(Sub() Zone(Of Button)(f, "btnEnregistrer").PerformClick()).ToArray()
    End Function

    ''' <summary>
    ''' Saisie des recettes, ouverte comme frmMain l'ouvre : chaque recette prend type et rubrique de son compte, sa part
    ''' professionnelle est imposée (100 %, 0 pour les apports 7x), et l'écran reste ouvert pour la suivante.
    ''' </summary>
    <Fact>
    Public Sub L_ecran_des_recettes_prend_type_rubrique_et_part_professionnelle_du_compte()
        Dim Avant As Integer = DernierId()
        Dim f As New frmSaisieDepensesRecettes(frmSaisieDepensesRecettes.eMODE.Recettes, OutilsSaisie.DateParDefaut("R"), 0, -1)
        f.Show()
        Assert.Empty(Enregistrer(f, "cLIB", "Gain", "cMTE", 10, "cCPT", "760000", "cCTP", "1", "cPCT", "50"))
        Assert.Empty(Enregistrer(f, "cLIB", "Apport", "cMTE", 15, "cCPT", "851100", "cCTP", "1"))
        f.Close()
        Assert.Equal({"R|06|760000|1|10|100|Gain", "R|70|851100|1|15|0|Apport"}, Nouvelles(Avant).Select(Function(r) Valeurs(r, "TYP", "RUB", "CPT", "CTP", "MTE", "PCT", "LIB")))
    End Sub

    ''' <summary>
    ''' Virements internes et transferts de compte à compte, par leurs écrans : deux écritures de sens opposés ; un compte
    ''' d'arrivée égal au compte de départ est refusé. L'écran se vide pour le virement suivant.
    ''' </summary>
    <Fact>
    Public Sub Les_ecrans_de_virement_et_de_transfert_donnent_deux_ecritures_de_sens_opposes()
        Dim Avant As Integer = DernierId()
        Dim f As Form = New frmVirementsInternes(frmVirementsInternes.eMode.VirementsInternes)
        f.Show()
        Assert.Equal({Ressources.LireChaine("Err00083", False)}, Enregistrer(f, "cMTE", 200, "cDEP", "0", "cARR", "0"))
        Assert.Empty(Nouvelles(Avant))
        Assert.Empty(Enregistrer(f, "cARR", "1"))
        Assert.Equal(0.0, Zone(Of ctrlMontant)(f, "cMTE").agValue)
        f.Close()
        Dim v() As DataRow = Nouvelles(Avant)
        Assert.Equal({"D|0|" & Params.iCompta.DefVirInterneRetrait & "|61|200|Virement interne", "R|1|" & Params.iCompta.DefVirInterneApport & "|71|200|Virement interne"},
                     v.Select(Function(r) Valeurs(r, "TYP", "CTP", "CPT", "RUB", "MTE", "LIB")))
        ' transfert : retrait du compte de départ, apport au compte d'arrivée, en opérations diverses
        f = New frmTransfertCaC()
        f.Show()
        Assert.Empty(Enregistrer(f, "cLIB", "Reclassement", "cMTE", 25, "cDEP", "601000", "cARR", "606100"))
        f.Close()
        Assert.Equal({"D|9|601000|-25", "D|9|606100|25"}, Nouvelles(v(1)("ID")).Select(Function(r) Valeurs(r, "TYP", "CTP", "CPT", "MTE")))
    End Sub

    <Fact>
    Public Sub Les_reglements_interdits_sont_refuses_avec_le_message_du_programme()
        Assert.Equal(Ressources.LireChaine("Err00012", False).Replace("%1", "6"), New EcritureSaisie With {.Compte = "606100", .Tresorerie = "6", .Montant = 10}.Verifier())
        Assert.Equal(Ressources.LireChaine("Err00005", False), New EcritureSaisie With {.Compte = "700000", .Tresorerie = "6", .Montant = -10}.Verifier())
        Assert.Equal("", New EcritureSaisie With {.Compte = Params.iCompta.DefVirInterneRetrait, .Tresorerie = "6", .Montant = 10}.Verifier())
    End Sub

    ''' <summary>
    ''' Une grappe d'actes, puis, au journal d'activité du jour, la suppression d'un de ses actes (validé) sans supprimer
    ''' la grappe entière : seul cet acte part.
    ''' </summary>
    <Fact>
    Public Sub Une_grappe_prend_le_numero_suivant_et_suit_son_total_en_tiers_payant()
        Dim Avant As Long = OutilsCompta.LireDernierNumeroDeGrappe()
        Dim n As Long = OutilsSaisie.NumeroDeGrappeSuivant()
        Assert.Equal(Avant + 1, n)
        Assert.Equal(n, OutilsCompta.LireDernierNumeroDeGrappe())
        Dim Id As Integer = 0
        For Each Patient As String In {"Durand Paul", "Petit Louise"}
            Id = OutilsSaisie.EnregistrerActeGrappe(New EcritureSaisie With {.Dat = #2/6/2026#, .Libelle = Patient, .Acte = "C", .Compte = "900000", .Montant = 30}, n, "CPAM")
        Next
        Assert.Equal(2, Compter("select ID from AGFECR where TIE = 'GRAP' and CTP = '9' and REF = 'G" & n & "'"))
        Dim t As DataTable = OutilsBD.LireTable("select * from AGFBRO where GRP = True and REF = 'G" & n & "'", Params.iUtilisateur.Base)
        Assert.Equal(1, t.Rows.Count)
        Assert.Equal("CPAM|9|A|60", Valeurs(t.Rows(0), "TIE", "CTP", "TYP", "MTE"))

        Dim f As New frmActiviteJournaliere(frmActiviteJournaliere.eMode.JournalActiviteMedicale)
        Try
            f.Show()
            Zone(Of ComboBox)(f, "cbMois").SelectedIndex = 1
            ' l'onglet 31, absent de février, laisse le jour affiché
            Zone(Of TabControl)(f, "TabControl1").SelectedIndex = 30
            Assert.EndsWith("4 février 2026", f.Text, StringComparison.OrdinalIgnoreCase)
            Zone(Of TabControl)(f, "TabControl1").SelectedIndex = 5
            Dim dg = Zone(Of DataGridView)(f, "dg")
            dg.ClearSelection()
            dg.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(CType(r.DataBoundItem, DataRowView)("ID")) = Id And CStr(CType(r.DataBoundItem, DataRowView)("V")) <> "").Selected = True
            Dim Brouillard As Integer = Compter("select ID from AGFBRO")
            ' la grappe n'est pas supprimée entière (Non), l'acte l'est (Oui)
            Assert.Equal(2, Dialogues.Pendant(Sub() Zone(Of Button)(f, "S").PerformClick(), DialogResult.No, DialogResult.Yes).Count)
            Assert.Equal(0, Compter("select ID from AGFECR where ID = " & Id))
            Assert.Equal(1, Compter("select ID from AGFECR where TIE = 'GRAP' and REF = 'G" & n & "'"))
            Assert.Equal(Brouillard, Compter("select ID from AGFBRO"))
        Finally
            f.Close()
            Programme.RemettreBaseLivree()
        End Try
    End Sub

    <Fact>
    Public Sub La_demonstration_refuse_une_ecriture_apres_le_sixieme_mois()
        Dim e As New EcritureSaisie With {.Dat = #9/1/2026#, .Libelle = "Hors période", .Compte = "606100", .Tresorerie = "1", .Montant = 5}
        Dim n As Integer = Compter("select ID from AGFBRO")
        Dim Id As Integer = -1
        Dim m = Dialogues.Pendant(Sub() Id = e.Enregistrer(0))
        Assert.Equal(0, Id)
        Assert.Equal({Ressources.LireChaine("Err00082", False)}, m.ToArray())
        Assert.Equal(n, Compter("select ID from AGFBRO"))
        ' une modification qui sort de la période est annulée
        e.Dat = #3/1/2026#
        Id = e.Enregistrer(0)
        e.Dat = #9/1/2026#
        Assert.Equal({Ressources.LireChaine("Err00082", False)}, Dialogues.Pendant(Sub() Assert.Equal(0, e.Enregistrer(Id))).ToArray())
        Assert.Equal(#3/1/2026#, Ligne("AGFBRO", Id)("DAT"))
    End Sub

    <Fact>
    Public Sub Un_nouveau_patient_est_ajoute_au_fichier()
        Dim Nom As String = "dupont marc"
        Assert.Equal("", OutilsSaisie.EnregistrerPatient(Nom))
        Assert.Equal("Dupont marc", Nom)
        Assert.Equal(1, Compter("select ID from agfnom where NOM = 'Dupont marc'"))
        Assert.Equal("", OutilsSaisie.EnregistrerPatient(Nom))
        Assert.Equal(1, Compter("select ID from agfnom where NOM = 'Dupont marc'"))
    End Sub

    ''' <summary>
    ''' Un code d'acte tapé puis enregistré aussitôt (Alt+E sans quitter la zone) : l'enregistrement termine d'abord
    ''' la zone, et l'acte prend le tarif du nouvel acte.
    ''' </summary>
    <Fact>
    Public Sub Un_acte_tape_puis_enregistre_aussitot_prend_le_tarif_du_nouvel_acte()
        Dim f As New frmSaisieActes(#2/9/2026#, 0, -1)
        Try
            f.Show()
            Zone(Of ctrlSaisie)(f, "cLIB").agValue = "Martin Jeanne"
            Dim Acte As Control = Zone(Of Control)(f, "cACT")
            f.ActiveControl = Acte
            Acte.Controls("Saisie").Text = "V"
            Assert.Empty(Enregistrer(f))
            f.Close()
            Assert.Equal("V|40", Valeurs(Ligne("AGFBRO", DernierId()), "ACT", "MTE"))
        Finally
            Programme.RemettreBaseLivree()
        End Try
    End Sub

    ''' <summary>
    ''' Saisie des dépenses : une zone obligatoire vide est refusée ; la dépense prend type et rubrique de son compte et garde
    ''' la part professionnelle saisie ; modifiée par l'écran, elle garde son ID (aucune écriture ajoutée).
    ''' </summary>
    <Fact>
    Public Sub L_ecran_de_saisie_refuse_une_zone_obligatoire_vide_puis_enregistre_et_modifie()
        Dim Fin As Integer = -1
        Dim f As New frmSaisieDepensesRecettes(frmSaisieDepensesRecettes.eMODE.Depenses, #2/7/2026#, 0, -1)
        AddHandler f.agSaisieTerminee, Sub(Id) Fin = Id
        f.Show()
        Dim n As Integer = Compter("select ID from AGFBRO")
        Assert.Equal({Ressources.LireChaine("Err00004", False)}, Enregistrer(f, "cMTE", 13, "cCPT", "626000", "cCTP", "1", "cPCT", "80"))
        Assert.Equal(n, Compter("select ID from AGFBRO"))
        Assert.Empty(Enregistrer(f, "cLIB", "Téléphone"))
        f.Close()
        Assert.Equal("D|27|1|Téléphone|13|80", Valeurs(Ligne("AGFBRO", Fin), "TYP", "RUB", "CTP", "LIB", "MTE", "PCT"))
        ' la même écriture modifiée par l'écran garde son ID
        Dim IdModifie As Integer = Fin
        f = New frmSaisieDepensesRecettes(frmSaisieDepensesRecettes.eMODE.Depenses, Today, IdModifie, 3)
        AddHandler f.agSaisieTerminee, Sub(Id) Fin = Id
        f.Show()
        Assert.Empty(Enregistrer(f, "cMTE", 20))
        Assert.Equal(IdModifie, Fin)
        Assert.Equal(20.0, Ligne("AGFBRO", IdModifie)("MTE"))
        Assert.Equal(n + 1, Compter("select ID from AGFBRO"))
    End Sub

End Class
