Imports OleDb
Imports Valreren.Kernel

''' <summary>
''' Ecritures du brouillard (AGFBRO) créées par les écrans des emprunts, des véhicules et des frais de repas,
''' comme une dépense saisie : la rubrique 2035 et le pourcentage professionnel viennent du compte de la
''' nomenclature (AGFPLC) ; l'écriture est en euros, sans tiers payant, ni acte, ni pointage.
''' </summary>
Public Module OutilsSaisieBrouillard

    ''' <summary>La ligne AGFPLC du compte, Nothing s'il n'est pas dans la nomenclature.</summary>
    Public Function LireCompteNomenclature(ByVal Compte As String) As DataRow
        Dim da As New OleDbDataAdapter("select * from agfplc where CODE = ?", Params.iUtilisateur.Base)
        da.SelectCommand.Parameters.AddWithValue("?", If(Compte, ""))
        Dim dt As New DataTable
        da.Fill(dt)
        If dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)
    End Function

    ''' <summary>Le premier compte de dépenses de la rubrique 2035 donnée ("" s'il n'y en a pas), proposé par défaut.</summary>
    Public Function PremierCompteDeRubrique(ByVal Rubrique As String) As String
        Dim da As New OleDbDataAdapter("select CODE from agfplc where RUB = ? and TYP = 'DEP' order by CODE", Params.iUtilisateur.Base)
        da.SelectCommand.Parameters.AddWithValue("?", Rubrique)
        Dim dt As New DataTable
        da.Fill(dt)
        If dt.Rows.Count = 0 Then Return ""
        Return CStr(dt.Rows(0)(0))
    End Function

    ''' <summary>
    ''' Contrôle une dépense avant sa création : "" si elle est correcte, sinon le message à afficher. La date est dans
    ''' l'exercice en cours (ses six premiers mois en démonstration), le compte de trésorerie en est un (avec un libellé), le compte est un compte de dépenses
    ''' de la nomenclature et le montant est positif.
    ''' </summary>
    Public Function ControlerEcriture(ByVal Dat As Date, ByVal Compte As String, ByVal CompteTresorerie As String, ByVal Montant As Double) As String
        If Dat = Nothing Then Return "La date est obligatoire."
        If Dat.Year <> Params.iUtilisateur.ExerciceEC Then Return "La date doit appartenir à l'exercice " & Params.iUtilisateur.ExerciceEC & "."
        ' la démonstration couvre les six premiers mois de l'exercice (Protection.VerifierLimite)
        If Params.iSysteme.Version.TypeVersion = Protection.eVersion.Demo And Dat > New Date(Params.iUtilisateur.ExerciceEC, 6, 30) Then Return Ressources.LireChaine("Err00082", False)
        If Not (CompteTresorerie Like "[0-9]") OrElse Params.iCompta.ComptesTresorerie(CInt(CompteTresorerie)) Is Nothing _
           OrElse Params.iCompta.ComptesTresorerie(CInt(CompteTresorerie)).Libelle = "" Then Return "Compte de trésorerie inconnu : " & CompteTresorerie
        Dim plc As DataRow = LireCompteNomenclature(Compte)
        If plc Is Nothing Then Return "Compte inconnu dans la nomenclature : " & Compte
        If OutilsConv.DBnullDonneVide(plc("TYP")) <> "DEP" Then Return "Le compte " & Compte & " n'est pas un compte de dépenses."
        If Math.Round(Montant, 2) <= 0 Then Return "Le montant doit être positif."
        Return ""
    End Function

    ''' <summary>
    ''' Crée une dépense (TYP 'D') dans le brouillard, déjà contrôlée par ControlerEcriture, par les règles
    ''' d'enregistrement des écrans de saisie (EcritureSaisie). Le pourcentage professionnel est celui du
    ''' compte, sauf Pourcentage positif ou nul.
    ''' </summary>
    Public Sub CreerEcritureBrouillard(ByVal Dat As Date, ByVal Compte As String, ByVal CompteTresorerie As String, ByVal Montant As Double,
                                       ByVal Libelle As String, ByVal Reference As String, Optional ByVal Pourcentage As Double = -1)
        Dim Ecriture As New EcritureSaisie With {.Typ = "D", .Dat = Dat, .Compte = Compte, .Tresorerie = CompteTresorerie,
            .Montant = Math.Round(Montant, 2), .Pourcentage = Pourcentage,
            .Libelle = If(Libelle, "").Trim, .Reference = If(Reference, "").Trim}
        Ecriture.Enregistrer(0)
    End Sub

    ''' <summary>Le message d'une saisie refusée, sur le contrôle en cause.</summary>
    Public Sub SignalerErreur(ByVal Message As String, Optional ByVal Ctrl As Control = Nothing)
        OutilsEcran.MessageErreur("Titre00041", "", "", Message)
        If Ctrl IsNot Nothing AndAlso Ctrl.CanFocus Then Ctrl.Focus()
    End Sub

End Module
