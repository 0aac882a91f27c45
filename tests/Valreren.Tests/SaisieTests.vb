Imports System.Reflection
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

    ''' <summary>Zone (champ WithEvents) ou procédure privée d'un écran.</summary>
    Private Shared Function Zone(ByVal f As Form, ByVal Nom As String) As Object
        Return f.GetType().GetProperty(Nom, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
    End Function
    Private Shared Sub Cliquer(ByVal f As Form, ByVal Procedure As String)
        f.GetType().GetMethod(Procedure, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, Nothing)
    End Sub

    <Fact>
    Public Sub Depense_et_recettes_prennent_type_rubrique_et_part_professionnelle_de_leur_compte()
        Dim Id As Integer = New EcritureSaisie With {.Dat = #2/3/2026#, .Libelle = "Téléphone", .Compte = "626000", .Tresorerie = "1", .Montant = 40, .Pourcentage = 80}.Enregistrer(0)
        Dim r As DataRow = Ligne("AGFBRO", Id)
        Assert.Equal("D|27|1|2|40|80", Valeurs(r, "TYP", "RUB", "CTP", "MON", "MTE", "PCT"))
        ' recettes : 100 % professionnelles, sauf les rubriques 7x (apports)
        r = Ligne("AGFBRO", New EcritureSaisie With {.Dat = #2/3/2026#, .Libelle = "Gain", .Compte = "760000", .Tresorerie = "1", .Montant = 10, .Pourcentage = 50}.Enregistrer(0))
        Assert.Equal("R|06|100", Valeurs(r, "TYP", "RUB", "PCT"))
        r = Ligne("AGFBRO", New EcritureSaisie With {.Dat = #2/3/2026#, .Libelle = "Apport", .Compte = "851100", .Tresorerie = "1", .Montant = 10}.Enregistrer(0))
        Assert.Equal("R|70|0", Valeurs(r, "TYP", "RUB", "PCT"))
    End Sub

    <Fact>
    Public Sub Virement_depot_et_transfert_donnent_deux_ecritures_de_sens_opposes()
        Dim v() As Integer = OutilsSaisie.EnregistrerVirement(#2/5/2026#, "Dépôt", "", 200, "0", "1")
        Dim s As DataRow = Ligne("AGFBRO", v(0)), a As DataRow = Ligne("AGFBRO", v(1))
        Assert.Equal("D|0|" & Params.iCompta.DefVirInterneRetrait & "|61|200", Valeurs(s, "TYP", "CTP", "CPT", "RUB", "MTE"))
        Assert.Equal("R|1|" & Params.iCompta.DefVirInterneApport & "|71|200", Valeurs(a, "TYP", "CTP", "CPT", "RUB", "MTE"))
        ' transfert de compte à compte : retrait du compte de départ, apport au compte d'arrivée, en opérations diverses
        Dim t() As Integer = OutilsSaisie.EnregistrerTransfert(#2/5/2026#, "Reclassement", "", 25, "601000", "606100")
        s = Ligne("AGFBRO", t(0)) : a = Ligne("AGFBRO", t(1))
        Assert.Equal("D|9|601000|-25", Valeurs(s, "TYP", "CTP", "CPT", "MTE"))
        Assert.Equal("D|9|606100|25", Valeurs(a, "TYP", "CTP", "CPT", "MTE"))
    End Sub

    <Fact>
    Public Sub Les_reglements_interdits_sont_refuses_avec_le_message_du_programme()
        Assert.Equal(Ressources.LireChaine("Err00012", False).Replace("%1", "6"), New EcritureSaisie With {.Compte = "606100", .Tresorerie = "6", .Montant = 10}.Verifier())
        Assert.Equal(Ressources.LireChaine("Err00005", False), New EcritureSaisie With {.Compte = "700000", .Tresorerie = "6", .Montant = -10}.Verifier())
        Assert.Equal("", New EcritureSaisie With {.Compte = Params.iCompta.DefVirInterneRetrait, .Tresorerie = "6", .Montant = 10}.Verifier())
    End Sub

    <Fact>
    Public Sub Une_grappe_prend_le_numero_suivant_et_suit_son_total_en_tiers_payant()
        Dim Avant As Long = OutilsCompta.LireDernierNumeroDeGrappe()
        Dim n As Long = OutilsSaisie.NumeroDeGrappeSuivant()
        Assert.Equal(Avant + 1, n)
        Assert.Equal(n, OutilsCompta.LireDernierNumeroDeGrappe())
        For Each Patient As String In {"Durand Paul", "Petit Louise"}
            OutilsSaisie.EnregistrerActeGrappe(New EcritureSaisie With {.Dat = #2/6/2026#, .Libelle = Patient, .Acte = "C", .Compte = "900000", .Montant = 30}, n, "CPAM")
        Next
        Assert.Equal(2, Compter("select ID from AGFECR where TIE = 'GRAP' and CTP = '9' and REF = 'G" & n & "'"))
        Dim t As DataTable = OutilsBD.LireTable("select * from AGFBRO where GRP = True and REF = 'G" & n & "'", Params.iUtilisateur.Base)
        Assert.Equal(1, t.Rows.Count)
        Assert.Equal("CPAM|9|A|60", Valeurs(t.Rows(0), "TIE", "CTP", "TYP", "MTE"))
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
            Zone(f, "cLIB").agValue = "Martin Jeanne"
            Dim Acte As Control = Zone(f, "cACT")
            f.ActiveControl = Acte
            Acte.Controls("Saisie").Text = "V"
            Cliquer(f, "CtrlEnregistrerAnnuler1_agEnregistrerclick")
            f.Close()
            Assert.Equal("V|40", Valeurs(Ligne("AGFBRO", OutilsBD.LireElement("select max(ID) from AGFBRO", Params.iUtilisateur.Base)), "ACT", "MTE"))
        Finally
            Programme.RemettreBaseLivree()
        End Try
    End Sub

    <Fact>
    Public Sub L_ecran_de_saisie_refuse_une_zone_obligatoire_vide_puis_enregistre_et_modifie()
        Dim Fin As Integer = -1
        Dim f As New frmSaisieDepensesRecettes(frmSaisieDepensesRecettes.eMODE.Depenses, #2/7/2026#, 0, -1)
        AddHandler f.agSaisieTerminee, Sub(Id) Fin = Id
        f.Show()
        Zone(f, "cMTE").agValue = 13
        Zone(f, "cCPT").agValue = "606100"
        Zone(f, "cCTP").agValue = "1"
        Dim n As Integer = Compter("select ID from AGFBRO")
        Dim m = Dialogues.Pendant(Sub() Cliquer(f, "CtrlEnregistrerAnnuler1_agEnregistrerclick"))
        Assert.Equal({Ressources.LireChaine("Err00004", False)}, m.ToArray())
        Assert.Equal(n, Compter("select ID from AGFBRO"))
        Zone(f, "cLIB").agValue = "Électricité"
        Cliquer(f, "CtrlEnregistrerAnnuler1_agEnregistrerclick")
        f.Close()
        Assert.Equal("D|20|Électricité|13", Valeurs(Ligne("AGFBRO", Fin), "TYP", "RUB", "LIB", "MTE"))
        ' la même écriture modifiée par l'écran garde son ID
        Dim IdModifie As Integer = Fin
        f = New frmSaisieDepensesRecettes(frmSaisieDepensesRecettes.eMODE.Depenses, Today, IdModifie, 3)
        AddHandler f.agSaisieTerminee, Sub(Id) Fin = Id
        f.Show()
        Zone(f, "cMTE").agValue = 20
        Cliquer(f, "CtrlEnregistrerAnnuler1_agEnregistrerclick")
        Assert.Equal(IdModifie, Fin)
        Assert.Equal(20.0, Ligne("AGFBRO", IdModifie)("MTE"))
        Assert.Equal(n + 1, Compter("select ID from AGFBRO"))
    End Sub

End Class
