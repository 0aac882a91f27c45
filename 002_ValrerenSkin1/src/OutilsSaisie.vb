Imports OleDb
Imports Valreren.Kernel
Imports Valreren.Kernel.OutilsConv

''' <summary>
''' Une écriture saisie à l'écran (dépense, recette ou acte médical) et les règles de son
''' enregistrement : rubrique, type et pourcentage professionnel tirés du compte, zones non saisies,
''' limite de la version de démonstration. Les écrans de saisie la remplissent puis l'enregistrent.
''' </summary>
Public Class EcritureSaisie
    ''' <summary>D, R ou A ; vide : le type du compte (DEP donne D, REC donne R).</summary>
    Public Typ As String = ""
    Public Dat As Date = Today
    Public Libelle As String = ""
    Public Reference As String = ""
    Public Compte As String = ""
    Public Tresorerie As String = ""
    Public Montant As Double
    ''' <summary>Négatif : le pourcentage du compte.</summary>
    Public Pourcentage As Double = -1
    Public Acte As String = ""
    Public Coefficient As Double = 1
    Public Autre As Double
    Public Tiers As String = ""
    Public Banque As String = ""
    Public Groupe As Boolean = False

    ''' <summary>
    ''' Règles de saisie qui refusent l'écriture (comme pour les écritures-type) : une dépense ne se
    ''' règle ni par chèque à encaisser (6) ni par carte (7), sauf le virement interne de sortie ; un
    ''' chèque reçu a un montant positif. Rend le message d'erreur, vide si l'écriture est acceptée.
    ''' </summary>
    Public Function Verifier() As String
        Dim cpt As DataRow = LireCompte(Compte)
        Dim t As String = Typ
        If t = "" AndAlso cpt IsNot Nothing Then t = Left(DBnullDonneVide(cpt("TYP")), 1)
        If t = "D" And (Tresorerie = "6" Or Tresorerie = "7") And Compte <> Params.iCompta.DefVirInterneRetrait Then
            Return Ressources.LireChaine("Err00012", False).Replace("%1", Tresorerie)
        ElseIf Tresorerie = "6" And Montant <= 0 Then
            Return Ressources.LireChaine("Err00005", False)
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Ecrit l'écriture dans la table (AGFBRO, ou AGFECR pour les actes d'une grappe) : Id 0 la crée,
    ''' sinon la ligne de cet ID est modifiée et garde son ID. En version de démonstration, une écriture
    ''' qui sort des six premiers mois de l'exercice est refusée (Protection, limite Six) : la création
    ''' est retirée, la modification annulée, et 0 est rendu. Rend l'ID de l'écriture.
    ''' </summary>
    Public Function Enregistrer(ByVal Id As Integer, Optional ByVal Table As String = "AGFBRO") As Integer
        Dim da As New OleDbDataAdapter("select * from " & Table & " where ID = ?", Params.iUtilisateur.Base)
        da.SelectCommand.Parameters.AddWithValue("@ID", Id)
        Dim cb As New OleDbCommandBuilder(da)
        Dim dt As New DataTable
        da.Fill(dt)
        Dim dr As DataRow
        Dim Ancien() As Object = Nothing
        If dt.Rows.Count = 0 Then
            dr = dt.NewRow
            dr("FLA") = "" : dr("PNT") = ""
            If dt.Columns.Contains("DVA") Then dr("DVA") = Params.iCompta.Datevalidation
        Else
            dr = dt.Rows(0)
            Ancien = dr.ItemArray
        End If

        Dim cpt As DataRow = LireCompte(Compte)
        Dim rub As String = "", typcpt As String = ""
        Dim pct As Double = Pourcentage
        If cpt IsNot Nothing Then
            rub = DBnullDonneVide(cpt("RUB"))
            typcpt = DBnullDonneVide(cpt("TYP"))
            If pct < 0 Then pct = DBnullDonneDoubleZero(cpt("PCT"))
        End If
        ' part professionnelle imposée : recettes (0 pour les rubriques 7x), rubriques 6x
        If typcpt = "REC" Then
            pct = IIf(Left(rub, 1) = "7", 0, 100)
        ElseIf Left(rub, 1) = "6" Then
            pct = 0
        End If

        dr("DAT") = Dat.Date
        dr("RUB") = rub
        dr("CTP") = Tresorerie
        dr("MTE") = Montant
        dr("PCT") = Math.Max(pct, 0)
        dr("LIB") = Left(Libelle, 36)
        dr("REF") = Left(Reference, 8)
        dr("TYP") = IIf(Typ = "", Left(typcpt, 1), Typ)
        dr("ACT") = Acte
        dr("AUT") = Autre
        dr("CPT") = Compte
        dr("TIE") = Tiers
        dr("COE") = Coefficient
        dr("BQE") = Banque
        dr("GRP") = Groupe
        dr("MON") = CStr(CInt(OutilsCompta.eDevise.Euros))
        If Ancien Is Nothing Then dt.Rows.Add(dr)
        da.Update(dt)
        If Ancien Is Nothing Then Id = OutilsBD.RecupMaxIdent(Params.iUtilisateur.Base, Table, "ID")

        If Protection.VerifierLimite(Protection.eTypeLimite.Six, "Err00082") Then
            If Ancien Is Nothing Then
                Dim cmd As New OleDbCommand("delete from " & Table & " where ID = ?", Params.iUtilisateur.Base)
                cmd.Parameters.AddWithValue("@ID", Id)
                cmd.ExecuteNonQuery()
            Else
                dr.ItemArray = Ancien
                da.Update(dt)
            End If
            Return 0
        End If
        Return Id
    End Function

    Private Shared Function LireCompte(ByVal Code As String) As DataRow
        Dim da As New OleDbDataAdapter("select TYP, RUB, PCT from agfplc where CODE = ?", Params.iUtilisateur.Base)
        da.SelectCommand.Parameters.AddWithValue("@CODE", Code)
        Dim dt As New DataTable
        da.Fill(dt)
        If dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)
    End Function
End Class

''' <summary>
''' Ecritures générées par les écrans de saisie : virements internes et dépôts d'espèces, transferts
''' de compte à compte, actes saisis en grappe.
''' </summary>
Public Module OutilsSaisie

    ''' <summary>Valeur unique rendue par une requête à paramètres (Nothing sans ligne).</summary>
    Public Function LireValeur(ByVal Sql As String, ByVal ParamArray Valeurs() As Object) As Object
        Dim cmd As New OleDbCommand(Sql, Params.iUtilisateur.Base)
        For Each v As Object In Valeurs
            cmd.Parameters.AddWithValue("?", v)
        Next
        Return cmd.ExecuteScalar()
    End Function

    ''' <summary>
    ''' Contrôle final d'un écran de saisie : chaque zone active refait sa vérification (zone obligatoire
    ''' vide, valeur inconnue...) ; s'il reste une zone en erreur, le message du programme est affiché et
    ''' la saisie est refusée (Vrai).
    ''' </summary>
    Public Function SaisieRefusee(ByVal frm As Form, ByVal ep As ErrorProvider, ByVal ParamArray Controles() As Control) As Boolean
        OutilsEcran.TerminerSaisie(frm)
        Application.DoEvents()
        For Each c As Control In Controles
            If c.Enabled Then
                DirectCast(c, OutilsEcran.IControleAg).agVerifierSaisie(True, True)
            Else
                ep.SetError(c, "")
            End If
        Next
        Application.DoEvents()
        If OutilsEcran.EnErreur(frm, ep) Then
            OutilsEcran.MessageErreur("Titre00041", "Err00004", "", "", Nothing, Nothing)
            Return True
        End If
        Return False
    End Function

    ''' <summary>Une écriture du brouillard (Nothing si elle n'y est plus), montants en euros.</summary>
    Public Function LireEcriture(ByVal Id As Integer) As DataRow
        Dim da As New OleDbDataAdapter("select * from AGFBRO where ID = ?", Params.iUtilisateur.Base)
        da.SelectCommand.Parameters.AddWithValue("@ID", Id)
        Dim dt As New DataTable
        da.Fill(dt)
        If dt.Rows.Count = 0 Then Return Nothing
        OutilsBD.ConvertirEnEuros(dt, dt.Columns("MON").Ordinal, New Integer() {dt.Columns("MTE").Ordinal, dt.Columns("AUT").Ordinal})
        Return dt.Rows(0)
    End Function

    ''' <summary>Date proposée pour une nouvelle écriture : la dernière du brouillard de ce type, sinon aujourd'hui.</summary>
    Public Function DateParDefaut(ByVal Typ As String) As Date
        Dim d As Object = LireValeur("select max(DAT) from AGFBRO where TYP = ?", Typ)
        If d Is Nothing OrElse IsDBNull(d) Then Return Today
        Return CDate(d).Date
    End Function

    ''' <summary>
    ''' Virement interne (ou dépôt d'espèces, du compte 0) : une dépense sortant du compte de départ
    ''' sur le compte des virements internes (sorties), et une recette entrant au compte d'arrivée sur
    ''' le compte des virements internes (entrées), du même montant positif. Rend les deux ID (0 si refusé).
    ''' </summary>
    Public Function EnregistrerVirement(ByVal Dat As Date, ByVal Libelle As String, ByVal Reference As String, ByVal Montant As Double, ByVal Depart As String, ByVal Arrivee As String) As Integer()
        Dim Sortie As New EcritureSaisie With {.Typ = "D", .Dat = Dat, .Libelle = Libelle, .Reference = Reference, .Montant = Montant, .Tresorerie = Depart, .Compte = Params.iCompta.DefVirInterneRetrait}
        Dim Entree As New EcritureSaisie With {.Typ = "R", .Dat = Dat, .Libelle = Libelle, .Reference = Reference, .Montant = Montant, .Tresorerie = Arrivee, .Compte = Params.iCompta.DefVirInterneApport}
        Return EnregistrerPaire(Sortie, Entree)
    End Function

    ''' <summary>
    ''' Transfert d'un compte de nomenclature à un autre, en opérations diverses (trésorerie 9) : le
    ''' montant est retiré du compte de départ (écriture négative) et porté au compte d'arrivée, chacun
    ''' dans le type de son compte. Rend les deux ID (0 si refusé).
    ''' </summary>
    Public Function EnregistrerTransfert(ByVal Dat As Date, ByVal Libelle As String, ByVal Reference As String, ByVal Montant As Double, ByVal Depart As String, ByVal Arrivee As String) As Integer()
        Dim Retrait As New EcritureSaisie With {.Dat = Dat, .Libelle = Libelle, .Reference = Reference, .Montant = -Montant, .Tresorerie = "9", .Compte = Depart}
        Dim Apport As New EcritureSaisie With {.Dat = Dat, .Libelle = Libelle, .Reference = Reference, .Montant = Montant, .Tresorerie = "9", .Compte = Arrivee}
        Return EnregistrerPaire(Retrait, Apport)
    End Function

    ''' <summary>Les deux écritures, ou aucune si la seconde est refusée.</summary>
    Private Function EnregistrerPaire(ByVal e1 As EcritureSaisie, ByVal e2 As EcritureSaisie) As Integer()
        Dim Ids() As Integer = {e1.Enregistrer(0), 0}
        If Ids(0) = 0 Then Return Ids
        Ids(1) = e2.Enregistrer(0)
        If Ids(1) = 0 Then
            Dim cmd As New OleDbCommand("delete from AGFBRO where ID = ?", Params.iUtilisateur.Base)
            cmd.Parameters.AddWithValue("@ID", Ids(0))
            cmd.ExecuteNonQuery()
            Ids(0) = 0
        End If
        Return Ids
    End Function

    ''' <summary>
    ''' Patient d'un acte : un nom absent du fichier des patients (agfnom) y est ajouté, après les
    ''' contrôles de uiAjoutPatient (première lettre, longueur). Nom est rendu tel qu'il est enregistré
    ''' (première lettre en majuscule). Rend le code du message d'erreur, vide si le patient est connu ou ajouté.
    ''' </summary>
    Public Function EnregistrerPatient(ByRef Nom As String) As String
        Dim da As OleDbDataAdapter = Nothing
        Dim dt As New DataTable
        Dim Err As String = uiAjoutPatient.VerificationNouveauNom(Nom, da, dt)
        If Err = "ErrAjoutPatient3" Then Err = ""
        If Err <> "" Then Return Err
        Nom = String2StringSQL(Nom)
        Nom = Nom.Substring(0, 1).ToUpper() & Nom.Substring(1)
        If dt.Rows.Count = 0 Then
            Dim dr As DataRow = dt.NewRow
            dr("NOM") = Nom
            dr("SUPPRIME") = False
            dt.Rows.Add(dr)
            da.Update(dt)
        End If
        Return ""
    End Function

    ''' <summary>Numéro de la nouvelle grappe : le dernier (agfsys GRP) plus un, enregistré comme dernier.</summary>
    Public Function NumeroDeGrappeSuivant() As Long
        Dim n As Long = OutilsCompta.LireDernierNumeroDeGrappe() + 1
        Params.SauverParametre(Params.iUtilisateur.Base, "agfsys", "GRP", "GRP", CInt(n))
        Return n
    End Function

    ''' <summary>
    ''' Un acte d'une grappe : l'acte est porté pour mémoire dans les écritures validées (TIE 'GRAP',
    ''' référence G + numéro de la grappe, trésorerie 9) ; le total de la grappe est l'écriture du
    ''' brouillard (GRP vrai, même référence) que suit le traitement du tiers payant. Rend l'ID de l'acte.
    ''' </summary>
    Public Function EnregistrerActeGrappe(ByVal Acte As EcritureSaisie, ByVal NumeroGrappe As Long, ByVal TiersPayant As String) As Integer
        Dim RefGrappe As String = "G" & NumeroGrappe
        Acte.Typ = "A" : Acte.Tiers = "GRAP" : Acte.Reference = RefGrappe : Acte.Tresorerie = "9"
        Dim Id As Integer = Acte.Enregistrer(0, "AGFECR")
        If Id = 0 Then Return 0
        Dim Total As New EcritureSaisie With {.Typ = "A", .Dat = Acte.Dat, .Reference = RefGrappe, .Compte = Acte.Compte,
            .Tresorerie = "9", .Tiers = TiersPayant, .Groupe = True,
            .Libelle = Left(DBnullDonneVide(LireValeur("select LIBELLE from agfsys where CLE = 'TIE' and CODE = ?", TiersPayant)), 26) & " (" & RefGrappe & ")",
            .Montant = DBnullDonneDoubleZero(LireValeur("select sum(MTE) from AGFECR where TIE = 'GRAP' and REF = ?", RefGrappe))}
        Total.Enregistrer(DBnullDonneZero(LireValeur("select ID from AGFBRO where GRP = True and REF = ?", RefGrappe)))
        Return Id
    End Function

End Module
