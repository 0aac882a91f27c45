Imports OleDb
Imports System.IO
Imports System.Net


''' <summary>
''' Regroupe l'ensemble des outils relatifs aux données comptables.
''' </summary>
Public Module OutilsCompta

    ''' <summary>
    ''' Type de pland de compte a 3 caractères
    ''' </summary>
    Public Enum ePlanComptable
        Valreren = 1
        PC1957 = 2
        PC1982 = 3
    End Enum

    ''' <summary>
    ''' Unités monétaires
    ''' </summary>
    Public Enum eDevise
        Francs = 1
        Euros = 2
    End Enum

    ''' <summary>
    ''' Catégorie d'écritures
    ''' </summary>
    Public Enum eEcritures
        Brouillard = 1
        EcrituresValidees = 2
        Toutes = 3
    End Enum

    ''' <summary>
    ''' Position du pointage
    ''' </summary>
    Public Enum ePointage
        NonPointees = 1
        Pointees = 2
        Toutes = 3
    End Enum

    ''' <summary>
    ''' Sélection entre le patrimoine et les dépenses et recettes
    ''' </summary>
    Public Enum eTypeNomenclature
        Compte = 1
        Rubrique = 2
    End Enum

    ''' <summary>
    ''' Sélection pour la sortie des documents fiscaux
    ''' </summary>
    Public Enum eDepensesRecettes
        Depenses = 1
        Recettes = 2
    End Enum

    ''' <summary>
    ''' Part professionnelle ou privée
    ''' </summary>
    Public Enum ePart
        Tout = 1
        Privee = 2
        Professionnelle = 3
    End Enum

    ''' <summary>
    ''' Types d'écritures
    ''' </summary>
    Public Enum eTypesEcritures
        Depenses = 1
        Actes = 2
        Recettes = 3
        TiersPayantTraites = 4
    End Enum

    ''' <summary>
    ''' Noms des tables
    ''' </summary>
    Public Enum eTables
        NomenclatureComptable = 0
        ComptesDeTresorerie = 1
        CodesActesMedicaux = 2
        TypesDeTiersPayant = 3
        Codesreferences = 4
        CodesBanquesEmettrices = 5
        EcrituresTypes = 6
        FichiersImportExport = 7
    End Enum

    ''' <summary>
    ''' Synthèse des reports
    ''' </summary>
    Public Structure sReport
        ''' <summary>Report reel</summary>
        Public ReportReel As Double
        ''' <summary>Report fiscal</summary>
        Public ReportFiscal As Double
    End Structure

    ''' <summary>
    ''' Conversion des Francs en Euros
    ''' </summary>
    ''' <param name="mtf">Montant d'une écriture en francs</param>
    ''' <returns>Montant d'une écriture en euros</returns>
    Public Function Francs2Euros(ByVal mtf As Double) As Double
        Return Math.Round(mtf / Params.iCompta.ConvEuro, 2)
    End Function

    ''' <summary>
    ''' Conversion des Euros en Francs
    ''' </summary>
    ''' <param name="mte">Montant d'une écriture en euros</param>
    ''' <returns>Montant d'une écriture en francs</returns>
    Public Function Euros2Francs(ByVal mte As Double) As Double
        Return Math.Round(mte * Params.iCompta.ConvEuro, 2)
    End Function

    ''' <summary>
    ''' Calcul du solde d'un compte à une certaine date.
    ''' </summary>
    ''' <param name="CompteTresorerie">Compte de trésorerie concerné.</param>
    ''' <param name="Ecritures">Type d'écritures</param>
    ''' <param name="DateDebut">Date retenue.</param>
    ''' <returns>Solde à la date voulue.</returns>
    Function SoldeDebut(ByVal CompteTresorerie As String, ByVal Ecritures As eEcritures, Optional ByVal DateDebut As Date = #12:00:00 AM#) As Double
        Dim TableauECR() As String
        Dim da As OleDb.OleDbDataAdapter
        Dim dt As System.Data.DataTable
        Dim SoldeDateDebut As Double

        ' Solde d'ouverture
        SoldeDateDebut = Params.iCompta.ComptesTresorerie(Val(CompteTresorerie)).SoldeDebutExEnEuros
        If DateDebut = #12:00:00 AM# Then Return SoldeDateDebut

        ' Ecritures à addditionner au solde d'ouverture
        If Ecritures = eEcritures.Brouillard Then
            ReDim TableauECR(0)
            TableauECR(0) = "AGFBRO"
        ElseIf Ecritures = eEcritures.EcrituresValidees Then
            ReDim TableauECR(0)
            TableauECR(0) = "AGFECR"
        Else
            ReDim TableauECR(1)
            TableauECR(0) = "AGFBRO"
            TableauECR(1) = "AGFECR"
        End If

        ' Addition
        For Each TableECR As String In TableauECR
            da = New OleDb.OleDbDataAdapter("select MTE,MON,TYP from " & TableECR & " where CTP = '" & Replace(CompteTresorerie, "'", "''") & "' and DAT < " & OutilsConv.Date2DateSQL(DateDebut), Params.iUtilisateur.Base)
            dt = New DataTable()
            da.Fill(dt)
            For Each dr As DataRow In dt.Rows
                If dr("TYP") = "D" Then
                    dr("MTE") *= -1
                End If
                If dr("MON") = 1 Then
                    dr("MTE") = Francs2Euros(dr("MTE"))
                End If
                SoldeDateDebut = SoldeDateDebut + dr("MTE")
            Next
        Next

        Return SoldeDateDebut
    End Function

    ''' <summary>
    ''' Recherche si un certain compte nomenclature est un compte de trésorerie.
    ''' </summary>
    ''' <param name="CompteNomenclature">Le compte concerné.</param>
    ''' <returns>True, le compte est un compte de tresorerie</returns>
    Function EstUnCompteDeTresorerie(ByVal CompteNomenclature As String) As Boolean
        Dim i As Integer
        For i = 0 To 9
            If Params.iCompta.ComptesTresorerie(i).CompteNomenclature = CompteNomenclature Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Teste l'existance d'un compte dans la nomenclature.
    ''' </summary>
    ''' <param name="CompteNomenclature">Numéro du compte.</param>
    ''' <returns>True si le compte existe.</returns>
    Function EstUnCompteDeNomenclature(ByVal CompteNomenclature As String, Optional ByVal tr As OleDbTransaction = Nothing) As Boolean

        If OutilsBD.ElementExiste("select * from agfplc where code = '" & Replace(CompteNomenclature, "'", "''") & "'", Params.iUtilisateur.Base, tr) Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Arrondi
    ''' </summary>
    ''' <returns>Résulat arrondit</returns>
    Function Arrondi(ByVal Valeur As Double, ByVal Precision As Integer) As Double
        Dim Calibrage As String = "0"
        Dim x As Integer = 0
        If Precision > 0 Then
            Calibrage = Calibrage & "."
            For x = 1 To Precision
                Calibrage = Calibrage & "0"
            Next
        End If
        Return Format(Valeur, Calibrage)
    End Function

    ''' <summary>
    ''' Débloque les comptes de tresorerie à la modification.
    ''' </summary>
    Sub DeblocageDesSoldes()
        Params.iCompta.SoldesDebloques = True
        Dim cmd As OleDb.OleDbCommand
        Try
            cmd = New OleDbCommand("UPDATE agfsys SET VALEUR = 0 WHERE CLE='MOD'", Params.iUtilisateur.Base)
            cmd.ExecuteNonQuery()
        Catch expt As Exception
            AfficherException(expt, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Lecture du dernier N° de grappe.
    ''' </summary>
    ''' <returns>N° de la grappe</returns>
    Function LireDernierNumeroDeGrappe() As Long
        Dim l As Object
        l = OutilsBD.LireElement("SELECT VALEUR FROM(agfsys) WHERE (CLE = 'GRP')", Params.iUtilisateur.Base, Nothing)
        If Not IsNothing(l) Then Return CLng(l) Else Return 0
    End Function

    ''' <summary>
    ''' Solde d'ouverture d'un compte.
    ''' </summary>
    ''' <param name="Compte">Numéro du compte.</param>
    ''' <returns>Le solde</returns>
    Function SoldeInitialCompteNomenclature(ByVal Compte As String) As Double
        Dim dr As DataRow
        dr = OutilsBD.LireLigne("select soldini, patrim from AGFPLC where code = '" & Replace(Compte, "'", "''") & "'", Params.iUtilisateur.Base, Nothing)
        If dr("patrim") Then Return dr("soldini") Else Return 0
    End Function

    ''' <summary>
    ''' Solde d'ouverture d'une rubrique.
    ''' </summary>
    ''' <param name="Rubrique">Numéro de la rubrique.</param>
    ''' <returns>Le solde</returns>
    Function SoldeInitialRubriqueNomenclature(ByVal Rubrique As String) As Double
        Dim u As Object
        u = OutilsBD.LireElement("select sum(soldini) from AGFPLC where RUB = '" & Replace(Rubrique, "'", "''") & "' AND PATRIM = True", Params.iUtilisateur.Base, Nothing)
        If IsDBNull(u) Then Return 0 Else Return u
    End Function

    ''' <summary>
    ''' Calcul d'un ou plusieurs reports (sur compte ou rubrique).
    ''' </summary>
    ''' <param name="Ecritures">Type d'écritures</param>
    ''' <param name="TypeSelection">Type de sélection</param>
    ''' <param name="Selection">Compte ou rubrique</param>
    ''' <param name="DateDebut">Date de début.</param>
    ''' <returns>Le report demandé</returns>
    Function CalculerReports(ByVal Ecritures As eEcritures, ByVal TypeSelection As eTypeNomenclature, ByVal Selection As String, ByVal DateDebut As Date) As sReport
        Dim da As OleDbDataAdapter
        Dim dt As New DataTable
        Dim ResultatReport As sReport
        Dim wFiltre As String

        If TypeSelection = eTypeNomenclature.Compte Then wFiltre = "CPT = '" & Replace(Selection, "'", "''") & "'" Else wFiltre = "RUB = '" & Replace(Selection, "'", "''") & "'"

        ' Brouillard
        If Ecritures = eEcritures.Brouillard Or Ecritures = eEcritures.Toutes Then
            da = New OleDb.OleDbDataAdapter("SELECT MTE,MON,PCT FROM agfbro where DAT < " & OutilsConv.Date2DateSQL(DateDebut) & " and " & wFiltre, Params.iUtilisateur.Base)
            da.Fill(dt)
        End If
        ' Ecritures validees
        If Ecritures = eEcritures.EcrituresValidees Or Ecritures = eEcritures.Toutes Then
            da = New OleDb.OleDbDataAdapter("SELECT MTE,MON,PCT FROM agfecr where DAT < " & OutilsConv.Date2DateSQL(DateDebut) & " and " & wFiltre, Params.iUtilisateur.Base)
            da.Fill(dt)
        End If

        ' Conversion des sommes
        Dim ListeDeColMontant(0) As Integer
        ListeDeColMontant(0) = 0
        ConvertirEnEuros(dt, 1, ListeDeColMontant)

        ' Report
        ResultatReport.ReportReel = 0
        ResultatReport.ReportFiscal = 0
        If TypeSelection = eTypeNomenclature.Compte Then
            ResultatReport.ReportReel = SoldeInitialCompteNomenclature(Selection)
        Else
            ResultatReport.ReportReel = SoldeInitialRubriqueNomenclature(Selection)
        End If
        For Each dr As DataRow In dt.Rows
            ' Reel
            ResultatReport.ReportReel += dr("MTE")
            ' Fiscal
            ResultatReport.ReportFiscal += Arrondi((dr("MTE") * (dr("PCT") / 100)), 2)
        Next

        Return ResultatReport
    End Function

    ''' <summary>
    ''' Transfert d'un brouillard vers les ecritures déjà validées.
    ''' </summary>
    ''' <param name="EcritureBrouillard">Ecriture à transferer.</param>
    ''' <param name="EcritureValidee">Ecriture déjà ajoutée à la table.</param>
    Sub TransfererEcriture(ByVal EcritureBrouillard As DataRow, ByVal EcritureValidee As DataRow)
        Dim Col As DataColumn
        For Each Col In EcritureValidee.Table.Columns
            If Col.Caption.ToUpper() <> "ID" And Col.Caption.ToUpper <> "DVA" Then
                EcritureValidee(Col.Caption) = EcritureBrouillard(Col.Caption)
            End If
        Next
        Try
            EcritureValidee("DVA") = Params.iCompta.Datevalidation
        Catch
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Calcule le nombre d'écritures non pointées.
    ''' </summary>
    Function CompterResteAPointer() As Integer
        Return OutilsBD.CompterElements("select * from AGFRAP where (PNT = '' or PNT is null)", Params.iUtilisateur.Base)
    End Function

    ''' <summary>
    ''' Creation d'un acte médical à partir des fichiers d'import
    ''' </summary>
    ''' <param name="Acte">N° de l'acte</param>
    Sub CreerActeImporte(ByVal Acte As String, Optional ByVal Montant As Double = 0, Optional ByVal Transaction As OleDb.OleDbTransaction = Nothing)

        Dim da As OleDbDataAdapter
        Dim cb As OleDbCommandBuilder
        Dim dt As DataTable
        Dim dr As DataRow

        If Acte.Trim = "" Then Exit Sub

        ' Verif existance de l'acte
        da = New OleDb.OleDbDataAdapter("select * from AGFSYS where CLE = 'ACT' and CODE = '" & Replace(Acte, "'", "''") & "'", Params.iUtilisateur.Base)
        If Not Transaction Is Nothing Then da.SelectCommand.Transaction = Transaction
        cb = New OleDb.OleDbCommandBuilder(da)
        dt = New DataTable
        da.Fill(dt)

        If dt.Rows.Count = 0 Then

            ' On ajoute le code necessaire
            dr = dt.NewRow

            dr("CLE") = "ACT"
            dr("CODE") = Acte.Trim
            dr("LIBELLE") = Ressources.LireChaine("Lib00098", False)
            dr("VALEUR") = 0
            dr("MONTANT") = Montant
            dr("MONNAIE") = eDevise.Euros
            dr("TEXTE") = ""

            dt.Rows.Add(dr)
            Try
                da.Update(dt)
            Catch ex As Exception
                AfficherException(ex, "", "")
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Creation d'un type de tiers payant à partir des fichiers d'import
    ''' </summary>
    ''' <param name="TypeTP">N° du tiers payant</param>
    Sub CreertypeTPImporte(ByVal TypeTP As String, Optional ByVal Transaction As OleDb.OleDbTransaction = Nothing)

        Dim da As OleDbDataAdapter
        Dim cb As OleDbCommandBuilder
        Dim dt As DataTable
        Dim dr As DataRow

        If TypeTP.Trim = "" Then Exit Sub

        ' Verif existance du tiers payant
        da = New OleDb.OleDbDataAdapter("select * from AGFSYS where CLE = 'TIE' and CODE = '" & Replace(TypeTP, "'", "''") & "'", Params.iUtilisateur.Base)
        If Not Transaction Is Nothing Then da.SelectCommand.Transaction = Transaction
        cb = New OleDb.OleDbCommandBuilder(da)
        dt = New DataTable
        da.Fill(dt)

        If dt.Rows.Count = 0 Then

            ' On ajoute le code necessaire
            dr = dt.NewRow

            dr("CLE") = "TIE"
            dr("CODE") = TypeTP.Trim
            dr("LIBELLE") = Ressources.LireChaine("Lib00099", False)
            dr("VALEUR") = 0
            dr("MONTANT") = 0
            dr("MONNAIE") = 0
            dr("TEXTE") = ""

            dt.Rows.Add(dr)
            Try
                da.Update(dt)
            Catch ex As Exception
                AfficherException(ex, "", "")
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Téléchargement de la déclaration 2035.
    ''' </summary>
    Sub TelechargementDeclaration2035()

        Dim Fenetre As Form
        Dim Annee As Integer
        Dim Compteur As Integer

        If Params.iUtilisateur.ModeArchive Then
            MessageErreur("", "", Ressources.LireChaine("Titre00103", False) & Params.iSysteme.Version.ExerciceDeclaration2035, Ressources.LireChaine("Err00047", False).Replace("%ANNEE", Params.iSysteme.Version.ExerciceDeclaration2035), Nothing, Nothing)
            Exit Sub
        End If

        Fenetre = OuvrirFenetreAttente(Ressources.LireChaine("Lib00104", False), "")

        Annee = Params.iSysteme.Version.ExerciceDeclaration2035

        ' Boucle sur une et deux annees precedentes
        For Compteur = 0 To 1

            Dim url As String = Params.iSysteme.SiteTelechargement & "/download/df" & Annee - Compteur & ".exe"
            Dim fichierlocal As String = Params.iSysteme.CheminApplication & "df" & Annee - Compteur & ".exe"

            Dim wc As New WebClient()
            Dim fichier() As Byte

            Try

                fichier = wc.DownloadData(url)

                Try
                    If System.IO.File.Exists(fichierlocal) Then
                        System.IO.File.Delete(fichierlocal)
                    End If
                    System.IO.File.WriteAllBytes(fichierlocal, fichier)
                    Shell(fichierlocal & " -over=all -silent", AppWinStyle.Hide, True)
                    Try
                        If System.IO.File.Exists(fichierlocal) Then
                            System.IO.File.Delete(fichierlocal)
                        End If
                    Catch
                    End Try

                    Fenetre.Hide()
                    If Compteur = 0 Then
                        MessageInformation("Titre00103", "", "", Ressources.LireChaine("Msg000074", False).Replace("%ANNEE", Annee))
                    Else
                        Select Case Annee
                            Case 2008
                                MessageInformation("Titre00103", "", "", Ressources.LireChaine("Msg000130", False).Replace("%ANNEE1", Annee))
                            Case Else
                                MessageInformation("Titre00103", "", "", Ressources.LireChaine("Msg000075", False).Replace("%ANNEE1", Annee).Replace("%ANNEE2", Annee - 1))
                        End Select
                    End If

                    Exit For

                Catch ex As Exception
                    If System.IO.File.Exists(fichierlocal) Then
                        System.IO.File.Delete(fichierlocal)
                    End If
                    AfficherException(ex, "", "")
                End Try

            Catch ex As Exception
                If Compteur <> 0 Then
                    Fenetre.Hide()
                    ' On teste le message d'erreur généré par le serveur.
                    ' Si le fichier n'existe pas, on indique à l'utilisateur
                    ' que cette déclaration n'est plus d'actualité.
                    If InStr(ex.Message, "404") <> 0 Then
                        MessageErreur("MsgErreur", "Err00048", "", "", Nothing, Nothing)
                    Else
                        MessageErreur("MsgErreur", "Err00049", "", "", Nothing, Nothing)
                    End If
                End If
                Exit Try
            End Try

        Next Compteur

        FermerFenetreAttente(Fenetre)

    End Sub

    ''' <summary>
    ''' Affiche la déclaration n°2035.
    ''' </summary>
    Sub EditionDeclaration2035()

        Dim FichierDeclaration As String
        Dim Annee As Integer
        Dim Compteur As Integer

        If Params.iUtilisateur.ModeArchive Then
            MessageErreur("", "", Ressources.LireChaine("Titre00104", False) & Params.iSysteme.Version.ExerciceDeclaration2035, Ressources.LireChaine("Err00051", False).Replace("%ANNEE", Params.iSysteme.Version.ExerciceDeclaration2035), Nothing, Nothing)
            Exit Sub
        End If

        Annee = Params.iSysteme.Version.ExerciceDeclaration2035

        ' On boucle sur 1 année et deux années précédente car la déclaration est modifiée tous les ans.
        For Compteur = 0 To 1

            FichierDeclaration = Params.iSysteme.CheminApplication & "ed" & (Annee - Compteur) & "n.exe"

            ' Si le fichier existe, on le lance.
            If System.IO.File.Exists(FichierDeclaration) Then

                Try
                    If Compteur <> 0 Then MessageInformation("Titre00104", "", "", Ressources.LireChaine("Msg000076", False).Replace("%ANNEE1", Annee).Replace("%ANNEE2", Annee - 1))

                    ' Extraction de la date et controle si periode 2008 (13 juin 2008)
                    Try
                        Dim fi As New IO.FileInfo(FichierDeclaration)
                        Dim d As Date = fi.LastWriteTime
                        If d.Year = 2008 And d.Month = 6 And d.Day = 13 Then
                            ' Le fichier contient la version du 1/10/2008 et ne fonctionnera pas correctement
                            MessageErreur("MsgErreur", "Err00052", "", "", Nothing, Nothing)
                            Exit Sub
                        End If
                    Catch ex As Exception
                    End Try

                    Shell(FichierDeclaration & " " & Format(Params.iUtilisateur.Numero, "00") & "\ " & Annee - Compteur, AppWinStyle.NormalFocus, True)

                Catch ex As Exception
                    Continue For
                End Try

                Exit Sub

            End If

        Next Compteur

        MessageErreur("MsgErreur", "Err00052", "", "", Nothing, Nothing)

    End Sub


    ''' <summary>
    ''' Retourne le nombre d'écritures non pointées et renouvelle si besoin les compteurs de rappro par compte. Seules les écritures antérieures au 31/12/exercice EC
    ''' </summary>
    ''' <param name="TableauCompteurs">Doit être un tableau de 8 éléments.</param>
    Function CalculerNbreNonPointees(ByRef TableauCompteurs() As Integer, Optional ByVal conn As OleDb.OleDbConnection = Nothing) As Integer
        Dim x As Integer
        Dim f_princ As Form
        Dim res As Integer
        Dim dateref As Date

        ' on affiche la fenêtre d'attente

        f_princ = OutilsEcran.OuvrirFenetreAttente(Ressources.LireChaine("Lib00113", False), "")

        dateref = New Date(Params.iUtilisateur.ExerciceEC, 12, 31)

        res = 0
        ' POUR remettre à jour les compteurs de rapprochements
        ' On compte les écritures non pointees
        If IsNothing(conn) Then conn = Params.iUtilisateur.Base
        For x = 0 To 7
            TableauCompteurs(x) = Val(OutilsBD.LireElement("select count(*) from AGFECR where CTP = '" & x & "' and (PNT = '' or PNT is null) and DAT <= " & OutilsConv.Date2DateSQL(dateref), conn, Nothing))
            res = res + TableauCompteurs(x)
        Next

        ' on efface la fenêtre d'attente
        OutilsEcran.FermerFenetreAttente(f_princ)

        CalculerNbreNonPointees = res

    End Function

    ''' <summary>
    ''' Vérifie si toutes les écritures ont été validées. Seules les écritures
    ''' antérieures au 31/12/exercice EC sont prises en consideration 
    ''' </summary>
    Function VerifierToutesValidees(Optional ByVal conn As OleDb.OleDbConnection = Nothing) As Boolean
        Dim res As Integer
        Dim dateref As Date

        dateref = New Date(Params.iUtilisateur.ExerciceEC, 12, 31)

        If IsNothing(conn) Then conn = Params.iUtilisateur.Base
        res = Val(OutilsBD.LireElement("select count(*) from AGFBRO where (TIE = '' or TIE is null) and DAT <= " & OutilsConv.Date2DateSQL(dateref), conn, Nothing))
        If res <> 0 Then VerifierToutesValidees = False Else VerifierToutesValidees = True
    End Function

    ''' <summary>
    ''' Lecture du libellé d'un compte de trésorerie.
    ''' </summary>
    ''' <param name="code">Code du compte de trésorerie</param>
    ''' <returns>Libellé du compte de trésorerie</returns>
    Function LireLibelleCompteTresorerie(ByVal code As String, Optional ByRef dtl As DataTable = Nothing) As String

        Dim row() As DataRow
        Dim libelle As String = ""
        Dim sql As String

        ' On charge la table
        If IsNothing(dtl) Then
            sql = "SELECT * from AGFSYS where CLE = 'MOD'"
            Dim da As New OleDbDataAdapter(sql, Params.iUtilisateur.Base)
            dtl = New DataTable
            da.Fill(dtl)
        End If

        ' on pointe sur l'enregistrement
        row = dtl.Select("CODE = '" & code & "'")

        If row.Length > 0 Then

            libelle = row(0)("libelle")

        End If

        Return libelle

    End Function

    ''' <summary>
    '''  Lecture de la rubrique
    ''' </summary>
    ''' <param name="code">Code du compte de nomemclature</param>
    ''' <returns>rubrique du compte de nomemclature</returns>
    Function LirerubriqueComptenomenclature(ByVal code As String, Optional ByRef dtl As DataTable = Nothing) As String

        Dim row() As DataRow
        Dim libelle As String = ""
        Dim sql As String

        ' On charge la table
        If IsNothing(dtl) Then
            sql = "SELECT * from AGFPLC"
            Dim da As New OleDbDataAdapter(sql, Params.iUtilisateur.Base)
            dtl = New DataTable
            da.Fill(dtl)
        End If

        ' on pointe sur l'enregistrement
        row = dtl.Select("CODE = '" & code & "'")

        If row.Length > 0 Then

            libelle = row(0)("rub")

        End If

        Return libelle

    End Function

    ''' <summary>
    ''' Lecture du libellé d'un compte du plan comptable.
    ''' </summary>
    ''' <param name="code">Code du compte de nomemclature</param>
    ''' <returns>Libellé du compte de nomemclature</returns>
    Function LireLibelleCompteNomenclature(ByVal code As String, Optional ByRef dtl As DataTable = Nothing) As String

        Dim row() As DataRow
        Dim libelle As String = ""
        Dim sql As String

        ' On charge la table
        If IsNothing(dtl) Then
            sql = "SELECT * from AGFPLC"
            Dim da As New OleDbDataAdapter(sql, Params.iUtilisateur.Base)
            dtl = New DataTable
            da.Fill(dtl)
        End If

        ' on pointe sur l'enregistrement
        row = dtl.Select("CODE = '" & code & "'")

        If row.Length > 0 Then

            libelle = row(0)("libelle")

        End If

        Return libelle

    End Function

    ''' <summary>
    ''' Lecture du libellé d'une rubrique.
    ''' </summary>
    ''' <param name="code">Code de la rubrique</param>
    ''' <returns>Libellé de la rubrique</returns>
    Function LireLibelleRubrique(ByVal code As String, Optional ByRef dtl As DataTable = Nothing) As String

        Dim row() As DataRow
        Dim libelle As String = ""
        Dim sql As String

        ' On charge la table
        If IsNothing(dtl) Then
            sql = "SELECT * from AGFRUB"
            Dim da As New OleDbDataAdapter(sql, Params.iUtilisateur.Base)
            dtl = New DataTable
            da.Fill(dtl)
        End If

        ' on pointe sur l'enregistrement
        row = dtl.Select("CODE = '" & code & "'")

        If row.Length > 0 Then

            libelle = row(0)("libelle")

        End If

        Return libelle

    End Function

    ''' <summary>
    ''' Lecture du libellé d'un acte médical.
    ''' </summary>
    ''' <param name="code">Code de l'acte médical</param>
    ''' <returns>Libellé de l'acte médical</returns>
    Function LireLibelleActe(ByVal code As String, Optional ByRef dtl As DataTable = Nothing) As String

        Dim row() As DataRow
        Dim libelle As String = ""
        Dim sql As String

        ' On charge la table
        If IsNothing(dtl) Then
            sql = "SELECT * from AGFSYS where CLE = 'ACT'"
            Dim da As New OleDbDataAdapter(sql, Params.iUtilisateur.Base)
            dtl = New DataTable
            da.Fill(dtl)
        End If

        ' on pointe sur l'enregistrement
        row = dtl.Select("CODE = '" & code & "'")

        If row.Length > 0 Then

            libelle = row(0)("libelle")

        End If

        Return libelle

    End Function

    ''' <summary>
    ''' Lecture du libellé d'un tiers payant.
    ''' </summary>
    ''' <param name="code">Code du tiers payant</param>
    ''' <returns>Libellé du tiers payant</returns>
    Function LireLibelleTiersPayant(ByVal code As String, Optional ByRef dtl As DataTable = Nothing) As String

        Dim row() As DataRow
        Dim libelle As String = ""
        Dim sql As String

        ' On charge la table
        If IsNothing(dtl) Then
            sql = "SELECT * from AGFSYS where CLE = 'TIE'"
            Dim da As New OleDbDataAdapter(sql, Params.iUtilisateur.Base)
            dtl = New DataTable
            da.Fill(dtl)
        End If

        ' on pointe sur l'enregistrement
        row = dtl.Select("CODE = '" & code & "'")

        If row.Length > 0 Then

            libelle = row(0)("libelle")

        End If

        Return libelle

    End Function

    ''' <summary>
    ''' Lecture du libellé d'un code de banque emettriche.
    ''' </summary>
    ''' <param name="code">Code de la banque</param>
    ''' <returns>Libellé de la banque</returns>
    Function LireLibelleBanque(ByVal code As String, Optional ByRef dtl As DataTable = Nothing) As String

        Dim row() As DataRow
        Dim libelle As String = ""
        Dim sql As String

        ' On charge la table
        If IsNothing(dtl) Then
            sql = "SELECT * from AGFSYS where CLE = 'BQE'"
            Dim da As New OleDbDataAdapter(sql, Params.iUtilisateur.Base)
            dtl = New DataTable
            da.Fill(dtl)
        End If

        ' on pointe sur l'enregistrement
        row = dtl.Select("CODE = '" & code & "'")

        If row.Length > 0 Then

            libelle = row(0)("libelle")

        End If

        Return libelle

    End Function

    ''' <summary>
    ''' Lecture du type d'un compte de nomenclature.
    ''' </summary>
    ''' <param name="code">Code du compte de nomenclature</param>
    ''' <returns>Type du compte de nomenclature</returns>
    Function LireTypeDeCompteNomenclature(ByVal code As String, Optional ByRef dtl As DataTable = Nothing) As String

        Dim row() As DataRow
        Dim libelle As String
        Dim sql As String

        ' On charge la table
        If IsNothing(dtl) Then
            sql = "SELECT * from AGFPLC"
            Dim da As New OleDbDataAdapter(sql, Params.iUtilisateur.Base)
            dtl = New DataTable
            da.Fill(dtl)
        End If

        ' on pointe sur l'enregistrement
        libelle = ""
        row = dtl.Select("CODE = '" & code & "'")

        If row.Length > 0 Then
            If row(0)("TYP") = "DEP" Then
                If row(0)("RUB") = "60" Or row(0)("RUB") = "61" Then
                    libelle = "S"
                Else
                    libelle = Left(row(0)("TYP"), 1)
                End If
            Else
                If row(0)("TYP") = "REC" Then
                    If row(0)("RUB") = "70" Or row(0)("RUB") = "71" Then
                        libelle = "T"
                    Else
                        libelle = Left(row(0)("TYP"), 1)
                    End If
                Else
                    libelle = Left(row(0)("TYP"), 1)
                End If
            End If
        End If

        Return libelle

    End Function

    ''' <summary>
    ''' Lire le type d'un compte de nomeclature.
    ''' </summary>
    ''' <param name="code">Code du compte de nomeclature</param>
    ''' <returns>Type du compte de nomeclature</returns>
    Function LireTypeNomenclature(ByVal code As String, Optional ByRef dtl As DataTable = Nothing) As String

        Dim row() As DataRow
        Dim libelle As String
        Dim sql As String

        If IsNothing(dtl) Then
            sql = "SELECT * from AGFPLC"
            Dim da As New OleDbDataAdapter(sql, Params.iUtilisateur.Base)
            dtl = New DataTable
            da.Fill(dtl)
        End If

        ' on pointe sur l'enregistrement
        libelle = ""
        row = dtl.Select("CODE = '" & code & "'")

        If row.Length > 0 Then libelle = row(0)("TYP")

        Return libelle

    End Function

    ''' <summary>
    ''' Lecture du type d'une rubrique.
    ''' </summary>
    ''' <param name="code">Code de la rubrique.</param>
    ''' <returns>Type de la rubrique</returns>
    Function LireTypeDeRubrique(ByVal code As String, Optional ByRef dtl As DataTable = Nothing) As String

        Dim row() As DataRow
        Dim libelle As String
        Dim sql As String

        ' On charge la table
        If IsNothing(dtl) Then
            sql = "SELECT * from AGFRUB"
            Dim da As New OleDbDataAdapter(sql, Params.iUtilisateur.Base)
            dtl = New DataTable
            da.Fill(dtl)
        End If

        ' on pointe sur l'enregistrement
        libelle = ""
        row = dtl.Select("CODE = '" & code & "'")

        If row.Length > 0 Then
            If row(0)("CLE") = "DEP" Then
                If row(0)("CODE") = "60" Or row(0)("CODE") = "61" Then
                    libelle = "S"
                Else
                    libelle = Left(row(0)("CLE"), 1)
                End If
            Else
                If row(0)("CLE") = "REC" Then
                    If row(0)("CODE") = "70" Or row(0)("CODE") = "71" Then
                        libelle = "T"
                    Else
                        libelle = Left(row(0)("CLE"), 1)
                    End If
                Else
                    libelle = Left(row(0)("CLE"), 1)
                End If
            End If
        End If

        Return libelle

    End Function

    ''' <summary>
    ''' Stocke le total des soldes initiaux du compte exploitant.
    ''' </summary>
    Function MajSoldeInitialCompteExploitant() As Boolean

        Dim dt As DataTable

        ' Calcul du solde initial des patrimoniaux.
        Dim TotalPatrimoine As Double = 0
        dt = OutilsBD.LireTable("select soldini, typ from agfplc where patrim = true and code <> '" & Replace(Params.iCompta.CompteExploitant, "'", "''") & "'", Params.iUtilisateur.Base, Nothing)
        For Each row As DataRow In dt.Rows
            TotalPatrimoine += IIf(row("TYP") = "DEP", -row("SOLDINI"), row("SOLDINI"))
        Next

        ' Calcul de la somme des montants des valorisation du patrimoine privé.
        Dim TotalValorisation As Double = 0
        dt = OutilsBD.LireTable("select montant from agfsys where cle = 'MOD'", Params.iUtilisateur.Base, Nothing)
        For Each row As DataRow In dt.Rows
            TotalValorisation += row("MONTANT")
        Next

        ' Soldes des patrimoniaux = valorisations - somme des patrimoniaux.
        Dim MontantCompteExploitant As Double = Arrondi(TotalValorisation - TotalPatrimoine, 2)

        ' Enregistrement.

        Try
            Dim daa As OleDbDataAdapter
            Dim dss As DataTable
            Dim cbb As OleDbCommandBuilder
            Dim drr As DataRow

            ' Ouverture et lecture
            daa = New OleDb.OleDbDataAdapter("select * from agfplc where code = '" & Replace(Params.iCompta.CompteExploitant, "'", "''") & "'", Params.iUtilisateur.Base)
            cbb = New OleDb.OleDbCommandBuilder(daa)
            dss = New DataTable
            daa.Fill(dss)
            If dss.Rows.Count <> 0 Then

                ' Enregistrement
                drr = dss.Rows(0)
                drr.Item("SOLDINI") = MontantCompteExploitant
                daa.Update(dss)

            Else
                ' A ce stade, le compte existe forcément. Ce message est donc destiné au développeur.
                MessageErreur("MsgErreur", "Msg000107", "", "", Nothing, Nothing)
                Return False
            End If


        Catch expt As Exception
            AfficherException(expt, "", "")
            Return False
        End Try

        Return True

    End Function

    Function CalculBrouillon2035(ByVal m_exercice As Date, ByVal m_avecbrouillard As Boolean, ByVal m_aveccentimes As Boolean) As DataTable

        Dim SqlString As String = ""
        Dim da As OleDbDataAdapter
        Dim dt, rdef As DataTable
        Dim dr As DataRow
        Dim chaine, SQL_UPDATE As String
        Dim DaUpdate As OleDb.OleDbDataAdapter
        Dim dtUpdate As DataTable
        Dim col As DataColumn
        Dim ColMontant() As Integer
        Dim z As Integer
        Dim dv As DataView
        Dim arraylist1 As ArrayList
        Dim i As Integer

        chaine = ""

        If m_avecbrouillard Then
            chaine = "SELECT * from AGFBRO where DAT >= " & OutilsConv.Date2DateSQL(m_exercice) & " and DAT <= " & OutilsConv.Date2DateSQL(CDate("31/12/" & CStr(Year(m_exercice))))
        Else
            chaine = "SELECT * from AGFBRO where ID = 0"

        End If

        da = New OleDb.OleDbDataAdapter(chaine, Params.iUtilisateur.Base)
        dt = New DataTable
        rdef = New DataTable
        da.Fill(dt)

        SQL_UPDATE = "SELECT * from AGFECR where DAT >= " & OutilsConv.Date2DateSQL(m_exercice) & " and DAT <= " & OutilsConv.Date2DateSQL(CDate("31/12/" & CStr(Year(m_exercice))))
        DaUpdate = New OleDb.OleDbDataAdapter(SQL_UPDATE, Params.iUtilisateur.Base)
        dtUpdate = New DataTable

        DaUpdate.Fill(dtUpdate)
        If dtUpdate.Rows.Count > 0 Then
            dt.Merge(dtUpdate)
        End If

        ' conversions des anciens francs en euros
        ReDim ColMontant(1)
        ColMontant(0) = 4
        ColMontant(1) = 10
        ConvertirEnEuros(dt, 19, ColMontant)

        col = New DataColumn

        With col

            .DataType = System.Type.GetType("System.String")
            .ColumnName = "EXERCICE"
            .Unique = False

        End With

        rdef.Columns.Add(col)

        For z = 1 To 45

            col = New DataColumn

            With col

                .DataType = System.Type.GetType("System.Double")
                .ColumnName = "MT" & Format(z, "00")
                .Unique = False

            End With

            rdef.Columns.Add(col)

        Next z

        For z = 1 To 5

            col = New DataColumn

            With col

                .DataType = System.Type.GetType("System.Double")
                .ColumnName = "STOTAL" & Format(z, "0")
                .Unique = False

            End With

            rdef.Columns.Add(col)

        Next z

        col = New DataColumn

        With col

            .DataType = System.Type.GetType("System.Double")
            .ColumnName = "RESULTAT"
            .Unique = False

        End With

        rdef.Columns.Add(col)

        ' Trier par rub
        dv = New DataView(dt, "", "RUB", DataViewRowState.CurrentRows)
        arraylist1 = New ArrayList
        arraylist1.Clear()
        For i = 0 To 99
            arraylist1.Add(0R)
        Next i

        For Each drv1 As DataRow In dv.ToTable.Rows
            arraylist1(Val(drv1("RUB"))) += Arrondi(drv1("MTE") * (drv1("PCT") / 100), 2)
        Next

        For i = 0 To 99
            arraylist1(i) = Arrondi(arraylist1(i), IIf(m_aveccentimes, 2, 0))
        Next i

        dr = rdef.NewRow

        dr("EXERCICE") = m_exercice

        arraylist1(4) = arraylist1(1) + arraylist1(2) + arraylist1(3)
        arraylist1(7) = arraylist1(4) + arraylist1(5) + arraylist1(6)
        arraylist1(33) = arraylist1(8) + arraylist1(9) + arraylist1(10) + arraylist1(11) + arraylist1(12) + arraylist1(13) + arraylist1(14) + arraylist1(15) + arraylist1(16) + arraylist1(17) + arraylist1(18) + arraylist1(19) + arraylist1(20) + arraylist1(21) + arraylist1(22) + arraylist1(23) + arraylist1(24) + arraylist1(25) + arraylist1(26) + arraylist1(27) + arraylist1(28) + arraylist1(29) + arraylist1(30) + arraylist1(31) + arraylist1(32)

        If arraylist1(7) >= arraylist1(33) Then
            arraylist1(34) = arraylist1(7) - arraylist1(33)
        Else
            arraylist1(39) = arraylist1(33) - arraylist1(7)
        End If

        arraylist1(38) = arraylist1(34) + arraylist1(35) + arraylist1(36) + arraylist1(37)
        arraylist1(45) = arraylist1(39) + arraylist1(40) + arraylist1(41) + arraylist1(42) + arraylist1(43) + arraylist1(44)

        For z = 1 To 45
            dr("MT" & Format(z, "00")) = arraylist1(z)
        Next z

        dr("STOTAL1") = arraylist1(17) + arraylist1(18) + arraylist1(19) + arraylist1(20) + arraylist1(21) + arraylist1(22)
        dr("STOTAL2") = arraylist1(23) + arraylist1(24)
        dr("STOTAL3") = arraylist1(26) + arraylist1(27) + arraylist1(28) + arraylist1(29) + arraylist1(30)
        dr("RESULTAT") = arraylist1(38) - arraylist1(45)

        rdef.Rows.Add(dr)

        Return rdef

    End Function

    Function check_obligations_legales(ByVal toujoursmessage As Boolean) As Boolean

        Dim msg As String = ""
        Dim recetteprobleme As Boolean = False
        Dim depenseprobleme As Boolean = False
        Dim exercicenonclos As Boolean = False
        Dim brouillonprobleme As Boolean = False
        Dim dated45recette, dated45depense, dated6moisexer, dated45brouillon As Date
        Dim compteur As Integer
        Dim dt1 As DataTable
        Dim da1 As OleDbDataAdapter
        Dim sqldt1, str_dates As String
        Dim dtn As DataTable

        dated45recette = DateAdd(DateInterval.Day, -45, Now)
        dated45depense = DateAdd(DateInterval.Day, -45, Now)
        dated6moisexer = DateAdd(DateInterval.Month, 6, CDate("31/12/" & Trim(Str(Params.iUtilisateur.ExerciceEC))))
        dated45brouillon = DateAdd(DateInterval.Day, -45, Now)

        str_dates = ""
        sqldt1 = ""
        sqldt1 = "SELECT * from AGFBRO"

        da1 = New OleDb.OleDbDataAdapter(sqldt1, Params.iUtilisateur.Base)

        dt1 = New DataTable
        dtn = New DataTable

        da1.Fill(dt1)

        check_obligations_legales = False

        ' verif données brouillon
        For compteur = 0 To dt1.Rows.Count - 1
            If IsDBNull(dt1.Rows(compteur)("DAT")) Or IsDBNull(dt1.Rows(compteur)("TYP")) Or IsDBNull(dt1.Rows(compteur)("CPT")) Then
                brouillonprobleme = True
                Exit For
            End If

            If dt1.Rows(compteur)("DAT") < dated45recette Then
                If dt1.Rows(compteur)("TYP") = "A" Or dt1.Rows(compteur)("TYP") = "R" Then
                    If dt1.Rows(compteur)("CPT") < "900000" Then
                        compteur = compteur
                        recetteprobleme = True
                    End If
                End If
            End If

            If dt1.Rows(compteur)("DAT") < dated45depense Then
                If dt1.Rows(compteur)("TYP") = "D" Then
                    If dt1.Rows(compteur)("CPT") < "900000" Then
                        compteur = compteur
                        depenseprobleme = True
                    End If
                End If
            End If
        Next compteur

        ' verif cloture ex-1
        If dated6moisexer < Now() Then
            If Params.iUtilisateur.ModeArchive = False Then
                exercicenonclos = True
            End If
        End If

        If brouillonprobleme Then
            MsgBox("Date ou type ou compte invalide dans des écritures du brouillard" & vbNewLine & "Vous devez effectuer une réorganisation des fichiers", MsgBoxStyle.Information, "Valreren Contrôles légaux")
            Exit Function
        End If

        If Params.iUtilisateur.aucuncontrolelegal Then
            Exit Function
        End If

        If recetteprobleme = True Then
            If Not Params.iUtilisateur.nepascontrolerrecettesnonvalidees Then
                msg = msg & "Il existe des recettes non validées de plus de 45 jours" & vbNewLine
            End If
        End If

        If depenseprobleme = True Then
            If Not Params.iUtilisateur.nepascontrolerdepensesnonvalidees Then
                msg = msg & "Il existe des dépenses non validées de plus de 45 jours" & vbNewLine
            End If

        End If

        If exercicenonclos = True Then
            If Not Params.iUtilisateur.nepascontrolerexercicenoncloture Then
                msg = msg & "L'exercice précédent devrait être clôturé : " & Trim(Str(Params.iUtilisateur.ExerciceEC)) & vbNewLine
            End If
        End If

        If msg <> "" Then

            If toujoursmessage = False Then
                msg = msg & vbNewLine & vbNewLine & "Vous pouvez désactiver cet avertissement légal dans le menu" & vbNewLine & "Système/Paramètres utilisateurs/Obligations légales"
            End If

            MsgBox(msg, MsgBoxStyle.Information, "Valreren Contrôles légaux")
        Else
            If toujoursmessage = True Then
                MsgBox("Aucun avertissement légal", MsgBoxStyle.OkOnly)
            End If

        End If

    End Function

End Module
