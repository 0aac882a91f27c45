' Maintains per-user Access data files through OleDb and JRO: it purges and checks the ledger
' tables, compacts each file, repairs derived columns, and creates, seeds, wipes and backs up a
' user's database. Each user's file path comes from a path template that TraiterVariables combines
' with the user number, taken either from the "Bases" configuration section or from
' iSysteme.CheminBaseUtilisateur. ReorganisationDesFichiers closes the open user base before
' compacting, reloads parameters afterwards through ChargerParametresUtilisateur, and ends by
' calling VerifierTables. InitialiserDonnéesUtilisateur copies template tables from
' iSysteme.BaseTemp, then sets default accounts through InitialiserComptesUtilisateur and
' InitialiserUnCompteParDefaut. Most errors are shown through AfficherException or MessageErreur
' rather than rethrown, so callers learn of failure only where a function returns a Boolean.
Imports OleDb
Imports JRO
Imports System.IO

Public Module OutilsUtilisateur

    ''' <summary>
    ''' Works on the current user, or on users 00 to 99 when the current number is 0. It purges
    ''' undated rows in the open base and closes it. It then checks each existing file for missing
    ''' accounts, timed dates and duplicate IDs, and compacts the file in place. Afterwards it
    ''' reloads parameters and, for a nonzero user, checks that accounts and rubrics agree and
    ''' repairs the tables.
    ''' </summary>
    Public Sub ReorganisationDesFichiers()

        Dim CheminBaseUtilisateur As String

        ' Calcul du chemin du fichier de donnees
        Dim H As System.Collections.Hashtable = System.Configuration.ConfigurationManager.GetSection("Bases")

        ' H("Utilisateur") is a path template that TraiterVariables resolves for a user number;
        ' the loop below resolves it again for each number it visits.
        CheminBaseUtilisateur = TraiterVariables(H("Utilisateur"), iUtilisateur.Numero)
        Journal("    Suppression des ecritures sans date de agfbro", True)
        Dim aCMD As OleDbCommand
        Dim cptCommande As Integer
        Dim sql As String

        ' Rows of agfbro with no date, or a date outside 1900 to 3999, are removed from the base
        ' still open through iUtilisateur.Base; agfecr below only loses rows whose date is null.
        sql = "delete from agfbro WHERE DAT is null or DAT<#01/01/1900# or DAT>#01/01/3999#"
        aCMD = New OleDbCommand(sql, iUtilisateur.Base)
        cptCommande = aCMD.ExecuteNonQuery
        ' The SQL text and the affected count are logged only when at least one row changed, so a
        ' clean base logs just the heading line.
        If cptCommande <> 0 Then
            Journal("        " & sql & " : " & cptCommande, True)
        End If

        Journal("    Suppression des ecritures sans date de agfecr", True)
        sql = "delete from agfecr WHERE DAT is null"
        aCMD = New OleDbCommand(sql, iUtilisateur.Base)
        cptCommande = aCMD.ExecuteNonQuery
        If cptCommande <> 0 Then
            Journal("        " & sql & " : " & cptCommande, True)
        End If

        ' The open user base is closed before the loop because each file is compacted into a copy
        ' that then overwrites it; the forced collection runs before any file is reopened.
        FermerBaseUtilisateur()
        GC.Collect()

        '
        ' Determination des utilisateurs à traiter
        '
        Dim NoUtilisateurDebut As Integer = 0
        Dim NoUtilisateurFin As Integer = 99
        ' A current user number of 0 widens the range to every file from 00 to 99; otherwise only
        ' that user is processed, e.g. user 5 gives a loop from 5 to 5.
        If iUtilisateur.Numero <> 0 Then
            NoUtilisateurDebut = iUtilisateur.Numero
            NoUtilisateurFin = iUtilisateur.Numero
        End If
        '
        ' Traitement des fichiers
        '
        For AccesUtilisateur As Integer = NoUtilisateurDebut To NoUtilisateurFin
            CheminBaseUtilisateur = TraiterVariables(H("Utilisateur"), AccesUtilisateur)
            ' Numbers whose resolved path has no file are skipped without any log entry.
            If File.Exists(CheminBaseUtilisateur) Then

                Dim src As String = CheminBaseUtilisateur
                Dim DossierDest As String = Application.StartupPath
                AjouterAntislash(DossierDest)
                ' The temporary compaction target sits in the application folder, e.g. user 7
                ' gives temp_reorg_07.mdb.
                DossierDest += "temp_reorg_" & Format(AccesUtilisateur, "00") & ".mdb"

                Dim Connexion As OleDbConnection = Nothing
                Try
                    Dim MyJet As JRO.JetEngine = New JRO.JetEngine
                    ' A temporary file left by an earlier run is removed first, because
                    ' CompactDatabase must create the target file itself.
                    If IO.File.Exists(DossierDest) Then
                        IO.File.Delete(DossierDest)
                    End If
                    Journal("Reorganisation des fichiers de l'utilisateur " & Format(AccesUtilisateur, "00"), True)

                    ' The connection prefix iSysteme.Connexion is joined to the file path; the
                    ' same prefix is passed to CompactDatabase below for both source and target.
                    Connexion = New OleDbConnection(iSysteme.Connexion & src)

                    Dim NbElements As Integer = 0

                    Connexion.Open()

                    '01/06/2008 : integrite de la base
                    ' compte trésorerie absents
                    NbElements = CompterElements("SELECT * FROM agfecr WHERE CTP IS NULL OR CTP=''", Connexion)
                    ' A missing treasury (CTP) or nomenclature (CPT) account in either table stops
                    ' the whole run. Exit For leaves the loop, so later users are neither checked
                    ' nor compacted. The Finally block, the 2-second wait and the parameter reload
                    ' after the loop still run.
                    If NbElements > 0 Then
                        Journal("Compte de trésorerie absent dans certaines écritures de agfecr lors de la Reorganisation des fichiers de l'utilisateur " & Format(AccesUtilisateur, "00"), True)
                        MessageErreur("MsgErreur", , , "Erreur grave : Compte de trésorerie absent dans certaines écritures de agfecr. Appeler le support technique pour réparation")
                        Connexion.Close()
                        Exit For
                    End If
                    NbElements = CompterElements("SELECT * FROM agfbro WHERE CTP IS NULL OR CTP = ''", Connexion)
                    If NbElements > 0 Then
                        Journal("Compte de trésorerie absent dans certaines écritures de agfbro lors de la Reorganisation des fichiers de l'utilisateur " & Format(AccesUtilisateur, "00"), True)
                        MessageErreur("MsgErreur", , , "Erreur grave : Compte de trésorerie absent dans certaines écritures de agfbro. Appeler le support technique pour réparation")
                        Connexion.Close()
                        Exit For
                    End If

                    NbElements = CompterElements("SELECT * FROM agfecr WHERE CPT IS NULL OR CPT=''", Connexion)
                    If NbElements > 0 Then
                        Journal("Compte de nomenclature absent dans certaines écritures de agfecr lors de la Reorganisation des fichiers de l'utilisateur " & Format(AccesUtilisateur, "00"), True)
                        MessageErreur("MsgErreur", , , "Erreur grave : Compte de nomenclature absent dans certaines écritures de agfecr. Appeler le support technique pour réparation")
                        Connexion.Close()
                        Exit For
                    End If
                    NbElements = CompterElements("SELECT * FROM agfbro WHERE CPT IS NULL OR CPT = ''", Connexion)
                    If NbElements > 0 Then
                        Journal("Compte de nomenclature absent dans certaines écritures de agfbro lors de la Reorganisation des fichiers de l'utilisateur " & Format(AccesUtilisateur, "00"), True)
                        MessageErreur("MsgErreur", , , "Erreur grave : Compte de nomenclature absent dans certaines écritures de agfbro. Appeler le support technique pour réparation")
                        Connexion.Close()
                        Exit For
                    End If

                    ' verification des dates avec heure dans agfbro
                    NbElements = CompterElements("SELECT * FROM agfbro WHERE FORMAT(DAT,'hh:mm')<>'00:00';", Connexion)
                    ' Rows whose DAT carries a time other than 00:00 are reported. Each such DAT
                    ' is then rewritten from its dd/MM/yyyy text so the time part is dropped, and
                    ' processing goes on to the duplicate checks.
                    If NbElements > 0 Then
                        Journal("Dates avec heure présentes (" & Str(NbElements) & ") lors de la Reorganisation des fichiers de l'utilisateur " & Format(AccesUtilisateur, "00"), True)
                        MessageErreur("MsgErreur", , , "Dates avec heure présentes (" & Str(NbElements) & ") lors de la Reorganisation des fichiers de l'utilisateur " & Format(AccesUtilisateur, "00"))
                        ' maj table agfbro
                        Dim updateCmd As OleDbCommand
                        updateCmd = New OleDbCommand("UPDATE agfbro SET DAT=FORMAT(DAT,'dd/MM/yyyy') WHERE FORMAT(DAT,'hh:mm')<>'00:00';", Connexion)
                        updateCmd.ExecuteNonQuery()
                    End If

                    ' verification des doublons dans agfecr
                    NbElements = CompterElements("SELECT * FROM agfecr WHERE ID IN (SELECT ID  FROM agfecr GROUP BY ID HAVING Count(*)>1);", Connexion)
                    ' The count is of rows, not of IDs: two IDs each present twice give 4.
                    ' Duplicates end the method at once. The connection is closed, parameters are
                    ' reloaded for exercise 0 even in archive mode, and Return skips compaction of
                    ' this and later users and the account checks after the loop. The Finally
                    ' block still runs.
                    If NbElements > 0 Then
                        Journal("Doublons dans agfecr lors de la Reorganisation des fichiers de l'utilisateur " & Format(AccesUtilisateur, "00"), True)
                        MessageErreur("MsgErreur", , , "Erreur grave : doublons dans la table agfecr. Appeler le support technique pour réparation (" & Format(NbElements, "####0") & ")")
                        Connexion.Close()
                        Attendre(2)
                        Params.ChargerParametresUtilisateur(Params.iUtilisateur.Numero, 0)
                        Return
                    End If

                    ' verification des doublons dans agfbro
                    NbElements = CompterElements("SELECT * FROM agfbro WHERE ID IN (SELECT ID  FROM agfbro GROUP BY ID HAVING Count(*)>1);", Connexion)
                    If NbElements > 0 Then
                        Journal("Doublons dans agfbro lors de la Reorganisation des fichiers de l'utilisateur " & Format(AccesUtilisateur, "00"), True)
                        MessageErreur("MsgErreur", , , "Erreur grave : doublons dans la table agfbro. Appeler le support technique pour réparation")
                        Connexion.Close()
                        Attendre(2)
                        Params.ChargerParametresUtilisateur(Params.iUtilisateur.Numero, 0)
                        Return
                    End If

                    ' The checks use their own connection, closed here because the source file is
                    ' about to be replaced by its compacted copy.
                    Connexion.Close()

                    Journal("    Compactage de '" & src & "' en '" & DossierDest, True)
                    ' Jet compacts into the temporary file, which is then copied over the original
                    ' and deleted; if compaction throws, the copy step is never reached and the
                    ' original file is left as it was.
                    MyJet.CompactDatabase(iSysteme.Connexion & src, iSysteme.Connexion & DossierDest)
                    Journal("    Copie de '" & DossierDest & "' en '" & src, True)
                    System.IO.File.Copy(DossierDest, src, True)
                    Journal("    Suppression de '" & DossierDest & "'", True)
                    System.IO.File.Delete(DossierDest)

                Catch COMErreur As Runtime.InteropServices.COMException
                    ' This COM error code shows resource message Err00070 with %s replaced by the
                    ' file path; any other COM error shows the exception itself. In both cases
                    ' Continue For moves to the next user after the Finally block.
                    If COMErreur.ErrorCode = -2147467259 Then
                        MessageErreur("MsgErreur", , , Ressources.LireChaine("Err00070", False).Replace("%s", src))
                    Else
                        AfficherException(COMErreur, "", "")
                    End If
                    Continue For
                Catch excpt As Exception
                    ' Other exceptions are shown and the loop also carries on with the next
                    ' number.
                    AfficherException(excpt, "", "")
                Finally
                    ' This also runs on the Exit For and Return paths above, where the connection
                    ' has already been closed.
                    If Connexion IsNot Nothing Then
                        Connexion.Close()
                    End If
                End Try

            End If

        Next

        ' Pause de 2 secondes avant le rechargement de donnees
        ' pour permettre le lancement du backup du fichier temporaire
        ' de l'utilisateur
        Attendre(2)

        ' The reload uses the archived exercise in archive mode and exercise 0 otherwise; the
        ' commands below then run on iUtilisateur.Base again.
        If iUtilisateur.ModeArchive Then
            Params.ChargerParametresUtilisateur(iUtilisateur.Numero, iUtilisateur.ExerciceArchiveEC)
        Else
            Params.ChargerParametresUtilisateur(iUtilisateur.Numero, 0)
        End If

        ' controle de NOM dans les ecritures
        If iUtilisateur.Numero <> 0 Then
            ' Any exception in this block is discarded without a message, so a failure here also
            ' skips the later steps, including VerifierTables.
            Try
                ' MAJ Table agfnom
                ' Suppression des noms marques supprimes
                Dim MyCmd As OleDbCommand = New OleDbCommand("delete from AGFNOM where SUPPRIME = true", iUtilisateur.Base)
                MyCmd.ExecuteNonQuery()

                ' Suppression des noms vides dans agfADM
                Dim MyAdapter As OleDbDataAdapter = New OleDbDataAdapter("SELECT agfadm.ID, agfnom.ID FROM agfadm LEFT JOIN agfnom ON agfadm.NOM = agfnom.NOM WHERE agfnom.ID Is Null", iUtilisateur.Base)
                Dim MaTable As DataTable = New DataTable
                MyAdapter.Fill(MaTable)
                For Each ligne As DataRow In MaTable.Rows
                    MyCmd = New OleDbCommand("delete from AGFADM where ID = ?", iUtilisateur.Base)
                    MyCmd.Parameters.AddWithValue("@ID", ligne.Item("agfadm.ID"))
                    MyCmd.ExecuteNonQuery()
                Next
                MaTable = Nothing

                ' Integrite des comptes presents sur les ecritures
                Dim NbComptesErreurs As Integer
                Dim NbComptes As Integer

                ' CompterElements only decides whether the check runs; the same distinct CPT/RUB
                ' pairs are then loaded in full. Each pair is looked up by CODE in agfplc. No
                ' match counts as one error, and each matching plan row with a different RUB
                ' counts as another. For example, an agfecr pair (601000, '02') against a plan row
                ' (601000, '03') adds one error.
                NbComptes = CompterElements("SELECT DISTINCT CPT, RUB FROM agfecr WHERE CPT IS NOT NULL AND CPT<>''", iUtilisateur.Base)
                If NbComptes > 0 Then
                    ' On interroge AGFECR
                    Dim SelectCompte As OleDbDataAdapter = New OleDbDataAdapter("SELECT DISTINCT CPT, RUB FROM agfecr WHERE CPT IS NOT NULL AND CPT<>''", Params.iUtilisateur.Base)
                    Dim Comptes As DataTable = New DataTable
                    SelectCompte.Fill(Comptes)

                    For Each ligne As DataRow In Comptes.Rows
                        Dim SelectControleCompte As OleDbDataAdapter = New OleDbDataAdapter("SELECT CODE, RUB FROM agfplc WHERE CODE=?", Params.iUtilisateur.Base)
                        SelectControleCompte.SelectCommand.Parameters.AddWithValue("@CODE", ligne.Item(0).ToString())
                        Dim ControleCompte As DataTable = New DataTable
                        SelectControleCompte.Fill(ControleCompte)
                        If ControleCompte.Rows.Count = 0 Then
                            ' Comptes n'existant pas dans le plan comptable
                            NbComptesErreurs += 1
                            Journal("    Compte invalide dans agfecr : '" & ligne.Item(0) & "'", True)
                        Else
                            ' verification de la rubrique
                            For Each LigneDiffusion As DataRow In ControleCompte.Rows
                                If ligne.Item(1) <> LigneDiffusion.Item(1) Then
                                    ' erreur sur compte
                                    NbComptesErreurs += 1
                                    Journal("    Rubriques incompatibles dans agfecr : ECR : '" & ligne.Item(1) & "' COMPTE : '" & LigneDiffusion.Item(1) & "'", True)

                                End If
                            Next
                        End If
                        SelectControleCompte = Nothing
                        ControleCompte = Nothing

                    Next
                    Comptes = Nothing
                    SelectCompte = Nothing

                    ' Errors are only reported here; the mismatched RUB values are overwritten
                    ' later by VerifierTables, which sets RUB from agfplc.
                    If NbComptesErreurs > 0 Then
                        Journal("Compte de nomenclature invalide dans certaines écritures de agfecr lors de la Reorganisation des fichiers de l'utilisateur " & Format(iUtilisateur.Numero, "00"), True)
                        MessageErreur("MsgErreur", , , "Erreur grave : Compte de nomenclature invalide dans certaines écritures de agfecr. Appeler le support technique pour réparation")
                    End If
                End If
                ' Integrite des comptes presents sur les ecritures
                NbComptesErreurs = 0
                ' The counter is reset just above so agfbro errors are judged apart from agfecr;
                ' the pass is otherwise identical.
                NbComptes = CompterElements("SELECT DISTINCT CPT, RUB FROM agfbro WHERE CPT IS NOT NULL AND CPT<>''", iUtilisateur.Base)
                If NbComptes > 0 Then
                    ' On interroge agfbro
                    Dim SelectCompte As OleDbDataAdapter = New OleDbDataAdapter("SELECT DISTINCT CPT, RUB FROM agfbro WHERE CPT IS NOT NULL AND CPT<>''", iUtilisateur.Base)
                    Dim Comptes As DataTable = New DataTable
                    SelectCompte.Fill(Comptes)

                    For Each ligne As DataRow In Comptes.Rows
                        Dim SelectControleCompte As OleDbDataAdapter = New OleDbDataAdapter("SELECT CODE, RUB FROM agfplc WHERE CODE=?", iUtilisateur.Base)
                        SelectControleCompte.SelectCommand.Parameters.AddWithValue("@CODE", ligne.Item(0).ToString())
                        Dim ControleCompte As DataTable = New DataTable
                        SelectControleCompte.Fill(ControleCompte)
                        If ControleCompte.Rows.Count = 0 Then
                            ' Comptes n'existant pas dans le plan comptable
                            NbComptesErreurs += 1
                            Journal("    Compte invalide dans agfbro : '" & ligne.Item(0) & "'", True)
                        Else
                            ' verification de la rubrique
                            For Each LigneDiffusion As DataRow In ControleCompte.Rows
                                If ligne.Item(1) <> LigneDiffusion.Item(1) Then
                                    ' erreur sur compte
                                    NbComptesErreurs += 1
                                    Journal("    Rubriques incompatibles dans agfbro : ECR : '" & ligne.Item(1) & "' COMPTE : '" & LigneDiffusion.Item(1) & "'", True)

                                End If
                            Next
                        End If
                        SelectControleCompte = Nothing
                        ControleCompte = Nothing

                    Next
                    Comptes = Nothing
                    SelectCompte = Nothing

                    If NbComptesErreurs > 0 Then
                        Journal("Compte de nomenclature invalide dans certaines écritures de agfbro lors de la Reorganisation des fichiers de l'utilisateur " & Format(iUtilisateur.Numero, "00"), True)
                        MessageErreur("MsgErreur", , , "Erreur grave : Compte de nomenclature invalide dans certaines écritures de agfbro. Appeler le support technique pour réparation")
                    End If
                End If

                ' Verification de la structure de la base
                VerifierStructureBase(iSysteme.CheminBaseReference, iUtilisateur.CheminBase, True, False)
                ' Verification des donnees
                VerifierTables(iUtilisateur.CheminBase)
            Catch ex As Exception
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Opens its own connection to the given file and repairs agfbro, then agfecr. For each table
    ''' it copies every agfplc row's RUB onto entries whose CPT equals the plan CODE, sets COE 0 to
    ''' 1, forces PCT to 100 on rubric '01' and deletes undated rows. It then fills empty TIE labels
    ''' in agfsys with their code. The first failure is shown and skips the remaining steps; the
    ''' connection is closed either way.
    ''' </summary>
    Public Sub VerifierTables(ByVal CheminBase As String)

        Dim Connexion As OleDbConnection

        Connexion = New OleDbConnection(iSysteme.Connexion & CheminBase)

        Journal("Verification des tables de " & CheminBase, True)

        Dim sql As String
        Dim aCMD As OleDbCommand
        Dim cptCommande As Integer

        Try
            Connexion.Open()

            ' Correction des comptes VALREREN pointant vers le plan comptable sans AG
            Dim ListeTables() As String = {"agfbro", "agfecr"}

            For Each NomTable As String In ListeTables
                Dim Rubriques As DataTable
                Journal("    Mise a jour des rubriques de " & NomTable, True)

                ' The plan is read again, in code order, for each of the two tables.
                Rubriques = LireTable("select * from agfplc order by code", Connexion, Nothing)

                For Each Plc As DataRow In Rubriques.Rows
                    Dim Commande As String

                    ' Both RUB placeholders receive the plan's rubric, so only rows whose RUB
                    ' differs are updated and counted. For example, a row with CPT 601000 and RUB
                    ' '02' becomes '03' when the plan gives '03'. OleDb binds ? placeholders by
                    ' position, so the AddWithValue calls must follow the SQL order; their names
                    ' play no part.
                    Commande = "update " & NomTable & " set RUB = ? WHERE CPT = ? and RUB <> ?"
                    aCMD = New OleDbCommand(Commande, Connexion)
                    aCMD.Parameters.AddWithValue("@RUB", Plc.Item("rub").ToString())
                    aCMD.Parameters.AddWithValue("@CPT", Plc.Item("code").ToString())
                    aCMD.Parameters.AddWithValue("@RUBANCIENNE", Plc.Item("rub").ToString())
                    cptCommande = aCMD.ExecuteNonQuery
                    If cptCommande <> 0 Then
                        Journal("        " & Commande & " : " & cptCommande, True)
                    End If
                Next
                Journal("    Mise a jour des coefficients de " & NomTable, True)

                ' A zero coefficient becomes 1; nonzero values are left alone.
                sql = "update " & NomTable & " set COE = 1 WHERE COE = 0"
                aCMD = New OleDbCommand(sql, Connexion)
                cptCommande = aCMD.ExecuteNonQuery
                If cptCommande <> 0 Then
                    Journal("        " & sql & " : " & cptCommande, True)
                End If
                Journal("    Mise a jour des pourcentages de " & NomTable, True)

                ' After this update, every row on rubric '01' holds PCT 100.
                sql = "update " & NomTable & " set PCT = 100 WHERE RUB = '01' and PCT <> 100"
                aCMD = New OleDbCommand(sql, Connexion)
                cptCommande = aCMD.ExecuteNonQuery
                If cptCommande <> 0 Then
                    Journal("        " & sql & " : " & cptCommande, True)
                End If

                Journal("    Suppression des ecritures sans date de " & NomTable, True)
                sql = "delete from " & NomTable & " WHERE DAT is null"
                aCMD = New OleDbCommand(sql, Connexion)
                cptCommande = aCMD.ExecuteNonQuery
                If cptCommande <> 0 Then
                    Journal("        " & sql & " : " & cptCommande, True)
                End If

            Next

            'Correction des tiers payants dont le libelle est vide
            Journal("    Mise a jour des types de tiers payants vides", True)
            ' Entries with key TIE and an empty libelle take their code as label; unlike the other
            ' updates, the affected count is not logged.
            sql = "update agfsys set libelle=code where cle='TIE' and libelle=''"
            aCMD = New OleDbCommand(sql, Connexion)
            cptCommande = aCMD.ExecuteNonQuery

        Catch excpt As Exception
            AfficherException(excpt, "", "")
        Finally
            Connexion.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Resolves from iSysteme.CheminBaseUtilisateur, like the creation and initialisation routines
    ''' below, not from the "Bases" section read by ReorganisationDesFichiers.
    ''' </summary>
    Public Function DeterminerCheminBaseUtilisateur(ByVal NoUtilisateur As Integer) As String

        ' Renvoie le chemin de la base de données d'un utilisateur donné
        Return TraiterVariables(iSysteme.CheminBaseUtilisateur, NoUtilisateur)

    End Function

    ''' <summary>
    ''' Does nothing when the file already exists. Otherwise it creates the folder if needed and
    ''' copies iSysteme.CheminBaseReference into it, so a new user's file starts with the reference
    ''' file's content.
    ''' </summary>
    Public Sub CreerBaseUtilisateur(ByVal NumeroUtilisateur As Integer)

        Dim CheminBase As String

        CheminBase = TraiterVariables(iSysteme.CheminBaseUtilisateur, NumeroUtilisateur)

        If Not File.Exists(CheminBase) Then

            ' creation du dossier si besoin
            Dim CheminDossier As String = Path.GetDirectoryName(CheminBase)
            If Not Directory.Exists(CheminDossier) Then
                Directory.CreateDirectory(CheminDossier)
            End If
            ' Copie de la base de reference
            If Not File.Exists(CheminBase) Then
                File.Copy(iSysteme.CheminBaseReference, CheminBase, True)
            End If

        End If


    End Sub

    ''' <summary>
    ''' Returns True when agfplc in the user's file has at least one row and False when it is empty.
    ''' An OleDbException also returns True, silently for error 3343 and with a message otherwise.
    ''' Any other exception is shown and yields False because the count stays 0. Finally closes and
    ''' disposes the connection before either return.
    ''' </summary>
    Public Function VerifierDonneesUtilisateur(ByVal NumeroUtilisateur As Integer) As Boolean

        Dim CheminBase As String

        CheminBase = TraiterVariables(iSysteme.CheminBaseUtilisateur, NumeroUtilisateur)

        Dim Connexion As OleDbConnection
        Dim NombreComptes As Integer = 0

        Connexion = New OleDbConnection(iSysteme.Connexion & CheminBase)

        Try
            Connexion.Open()

            NombreComptes = CompterElements("select * from agfplc", Connexion)

        Catch excpt As OleDbException
            If LireErreurOleDB(excpt) = "3343" Then
                ' le fichier est illisible
            Else
                AfficherException(excpt, "", "")
            End If
            Return True
        Catch excpt As Exception
            AfficherException(excpt, "", "")
        Finally
            Connexion.Close()
            Connexion.Dispose()
        End Try

        Return IIf(NombreComptes = 0, False, True)
    End Function

    ''' <summary>
    ''' Writes 1 into agfsys.monnaie of the VAT/DOCKVAL row for a demo version and 2 for any other
    ''' version. A read-only file is left unchanged. OleDb errors are ignored silently; a missing
    ''' file makes GetAttributes throw, and that exception is shown.
    ''' </summary>
    Public Sub PositionnerBaseDemoOuReelle(ByVal NumeroUtilisateur As Integer)

        Dim CheminBase As String

        CheminBase = TraiterVariables(iSysteme.CheminBaseUtilisateur, NumeroUtilisateur)

        Try
            Dim valeur As Integer = 0
            ' test du fichier en lecture seule
            If (File.GetAttributes(CheminBase) And FileAttributes.ReadOnly) <> 0 Then
                Exit Sub
            End If
            ' positionnement de la base en utilisateur à n
            valeur = IIf(iSysteme.Version.TypeVersion = Protection.eVersion.Demo, 1, 2)
            Dim Connexion As OleDbConnection = New OleDbConnection(iSysteme.Connexion & CheminBase)
            Connexion.Open()
            Dim cmdMaj As OleDbCommand = New OleDbCommand("update agfsys set monnaie = " & valeur & " where cle = 'VAT' and code = 'DOCKVAL'", Connexion)
            cmdMaj.ExecuteNonQuery()
            Connexion.Close()
            Connexion.Dispose()

        Catch excpt As OleDbException

        Catch excpt As Exception
            AfficherException(excpt, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Seeds a user's file from the template tables of iSysteme.BaseTemp, appending every template
    ''' row to the matching agf table, then sets default accounts for the chosen plan. It returns
    ''' False after showing the first exception, including a row-count failure raised by
    ''' InitialiserComptesUtilisateur; rows already written to earlier tables remain. The connection
    ''' is closed either way, then a collection and a 2-second wait come before the True result.
    ''' </summary>
    Public Function InitialiserDonnéesUtilisateur(ByVal NumeroUtilisateur As Integer, ByVal PlanComptable As OutilsCompta.ePlanComptable) As Boolean

        Dim CheminBase As String

        CheminBase = TraiterVariables(iSysteme.CheminBaseUtilisateur, NumeroUtilisateur)

        ' Initialisation des données du plan comptable
        Dim TablesUtilisateur() As String = {"aguplc", "agupar", "aguout", "aguprm", "agurub", "agusys", "agusys6"}
        Dim TablesFichiers() As String = {"agfplc", "agfpar", "agfout", "agfprm", "agfrub", "agfsys", "agfsys6"}

        ' Only the plan source varies: index 0 reads aguplc, agup57 or agup82 while the target
        ' stays agfplc; any other enum value keeps aguplc.
        Select Case PlanComptable
            Case OutilsCompta.ePlanComptable.Valreren
                TablesUtilisateur(0) = "aguplc"
            Case OutilsCompta.ePlanComptable.PC1957
                TablesUtilisateur(0) = "agup57"
            Case OutilsCompta.ePlanComptable.PC1982
                TablesUtilisateur(0) = "agup82"
        End Select

        Dim CommandeEcriture As OleDbDataAdapter = Nothing
        Dim CommandeLecture As OleDbDataAdapter = Nothing
        Dim MaTable As DataTable
        Dim MaTableUtil As DataTable
        Dim MaLigneUtil As DataRow
        Dim MaLigneApp As DataRow
        Dim NbLignes As Integer = 0
        Dim NumeroTable As Integer = 0
        Dim BaseUtil As OleDbConnection
        Dim BaseApp As OleDbConnection

        BaseApp = iSysteme.BaseTemp

        BaseUtil = New OleDbConnection(iSysteme.Connexion & CheminBase)

        Try
            BaseUtil.Open()

            ' Indexes 0 to 6 are copied, so the seventh pair, agusys6 to agfsys6, is also copied by
            ' this loop.
            For NumeroTable = 0 To 6
                ' The template connection is not opened here; DataAdapter.Fill opens a closed
                ' connection itself and closes it again afterwards.
                CommandeLecture = New OleDbDataAdapter("select * from " & TablesUtilisateur(NumeroTable), BaseApp)
                MaTableUtil = New DataTable
                CommandeLecture.Fill(MaTableUtil)

                ' Target rows are loaded so the DataTable carries the target schema. Existing rows
                ' stay unchanged, and Update sends only INSERTs, built by the OleDbCommandBuilder,
                ' for the rows added below.
                CommandeEcriture = New OleDbDataAdapter("select * from " & TablesFichiers(NumeroTable), BaseUtil)
                Dim CommandeBuilder As OleDbCommandBuilder = New OleDbCommandBuilder(CommandeEcriture)
                MaTable = New DataTable
                CommandeEcriture.Fill(MaTable)


                For Each MaLigneUtil In MaTableUtil.Rows
                    MaLigneApp = MaTable.NewRow()
                    ' Columns are matched by the template's column names. A template column
                    ' missing from the target throws and aborts the whole seeding. Target columns
                    ' absent from the template are left unset in the new row.
                    For NbLignes = 0 To MaTableUtil.Columns.Count - 1
                        MaLigneApp(MaTableUtil.Columns(NbLignes).ColumnName) = MaLigneUtil(MaTableUtil.Columns(NbLignes).ColumnName)
                    Next NbLignes
                    MaTable.Rows.Add(MaLigneApp)
                Next

                CommandeEcriture.Update(MaTable)
            Next

            ' initialisation des donnees du fichier agfsys et agfsys6
            InitialiserComptesUtilisateur(BaseUtil, PlanComptable)


        Catch excpt As Exception
            AfficherException(excpt, "", "")
            Return False
        Finally
            If BaseUtil.State = ConnectionState.Open Then
                BaseUtil.Close()
            End If
        End Try

        GC.Collect()
        Attendre(2)

        Return True
    End Function

    ''' <summary>
    ''' Writes the nine default account keys, then records the plan's numeric value in the
    ''' VNC/NOMENC row and sets prv_cpt and prv_cp9 in agfprm. The last two updates must each touch
    ''' exactly one row. Otherwise RowNotInTableException propagates to the caller, unlike the
    ''' per-key updates, which show their own errors and carry on.
    ''' </summary>
    Private Sub InitialiserComptesUtilisateur(ByVal baseUtil As OleDbConnection, ByVal PlanComptable As OutilsCompta.ePlanComptable)

        ' Charge les comptes parametres par defaut dans agfsys
        InitialiserUnCompteParDefaut(baseUtil, PlanComptable, "VCDAPPEXPL", "851100", "109100", "108100")
        ' The three values after each key are passed as ValeurAg, Valeur57 and Valeur82 in that
        ' order, e.g. VCDAPPEXPL above gets 109100 under PC1957 and 108100 under PC1982.
        InitialiserUnCompteParDefaut(baseUtil, PlanComptable, "VCDRETEXPL", "850100", "109000", "108000")
        InitialiserUnCompteParDefaut(baseUtil, PlanComptable, "VCDVIRAPP", "851800", "591000", "581000")
        InitialiserUnCompteParDefaut(baseUtil, PlanComptable, "VCDVIRRET", "850800", "590000", "580000")

        InitialiserUnCompteParDefaut(baseUtil, PlanComptable, "VCDIMMACH", "850200", "200000", "200000")
        InitialiserUnCompteParDefaut(baseUtil, PlanComptable, "VCDIMMCES", "851200", "201000", "775000")

        InitialiserUnCompteParDefaut(baseUtil, PlanComptable, "VCDAMOGENE", "680100", "680000", "681000")
        InitialiserUnCompteParDefaut(baseUtil, PlanComptable, "VCDAMOREIN", "871300", "879000", "879000")

        ' This call fills texte of the VNC/NOMENC row, whose valeur column is set just below.
        InitialiserUnCompteParDefaut(baseUtil, PlanComptable, "VNCNOMENC", "880000", "100000", "100000")

        ' Initialise la valeur de la nomenclature
        Dim MyCmdUpdate As OleDbCommand

        ' valeur receives the enum's numeric value, and the update must hit exactly one row.
        MyCmdUpdate = New OleDbCommand("update agfsys set valeur = " & CStr(Val(PlanComptable)) & " where cle = 'VNC' and code = 'NOMENC'", baseUtil)
        If MyCmdUpdate.ExecuteNonQuery <> 1 Then
            Throw New RowNotInTableException("Impossible de trouver la valeur VNCNOMENC dans la table agfsys")
        End If

        ' The works account is 706000 only for PC1982 and 700000 for the other two plans;
        ' comptePint is 900000 in every branch.
        Dim compteTravaux As String = CType(IIf(PlanComptable = OutilsCompta.ePlanComptable.Valreren, "700000", IIf(PlanComptable = OutilsCompta.ePlanComptable.PC1957, "700000", "706000")), String)
        Dim comptePint As String = CType(IIf(PlanComptable = OutilsCompta.ePlanComptable.Valreren, "900000", IIf(PlanComptable = OutilsCompta.ePlanComptable.PC1957, "900000", "900000")), String)

        ' There is no WHERE clause, so agfprm must hold exactly one record; otherwise the
        ' row-count check throws.
        MyCmdUpdate = New OleDbCommand("update agfprm set prv_cpt = '" & compteTravaux & "', prv_cp9 = '" & comptePint & "'", baseUtil)
        If MyCmdUpdate.ExecuteNonQuery <> 1 Then
            Throw New RowNotInTableException("Pas d'enregistrement unique dans la table agfprm")
        End If

    End Sub

    ''' <summary>
    ''' Splits the key into a three-letter cle and the rest as code, e.g. VCDAPPEXPL gives cle VCD
    ''' and code APPEXPL, then writes the plan's value into texte. A plan outside the three cases
    ''' writes an empty value. When the update does not touch exactly one row, the exception is
    ''' shown here and not rethrown, so the caller continues with the next key.
    ''' </summary>
    Private Sub InitialiserUnCompteParDefaut(ByVal baseUtil As OleDbConnection, ByVal PlanComptable As OutilsCompta.ePlanComptable, ByVal Compte As String, ByVal ValeurAg As String, ByVal Valeur57 As String, ByVal Valeur82 As String)
        ' Initialise un compte standard dans la table AGFSYS

        Dim ValeurCompte As String = ""
        Dim cle As String = Left(Compte, 3)
        Dim code As String = Compte.Substring(3)
        Select Case PlanComptable
            Case OutilsCompta.ePlanComptable.Valreren
                ValeurCompte = ValeurAg
            Case OutilsCompta.ePlanComptable.PC1957
                ValeurCompte = Valeur57
            Case OutilsCompta.ePlanComptable.PC1982
                ValeurCompte = Valeur82
        End Select

        Dim MyCmdUpdate As OleDbCommand
        MyCmdUpdate = New OleDbCommand("update agfsys set texte = '" & ValeurCompte & "' where cle = '" & cle & "' and code = '" & code & "'", baseUtil)
        Try
            If MyCmdUpdate.ExecuteNonQuery <> 1 Then
                Throw New RowNotInTableException("Impossible de trouver la valeur " & Compte & " dans la table agfsys")
            End If
        Catch excpt As Exception
            AfficherException(excpt, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every row of the fourteen listed tables in order, leaving their structure in place.
    ''' No transaction wraps the deletes: if one fails, the earlier tables are already empty, the
    ''' rest are untouched, and False is returned after the message.
    ''' </summary>
    Public Function EffacerDonnéesUtilisateur(ByVal NumeroUtilisateur As Integer) As Boolean

        Dim CheminBase As String

        CheminBase = TraiterVariables(iSysteme.CheminBaseUtilisateur, NumeroUtilisateur)

        Dim TablesFichiers() As String = {"agfadm", "agfamo", "agfbro", "agfecr", "agflex", "agflib", "agfnom", "agfout", "agfpar", "agfplc", "agfprm", "agfrub", "agfsys", "agfsys6"}

        Dim BaseUtil As OleDbConnection

        BaseUtil = New OleDbConnection(iSysteme.Connexion & CheminBase)
        Try
            BaseUtil.Open()

            ' Suppression des données de chaque table
            For Each nomTable As String In TablesFichiers
                Dim MyCmd As OleDbCommand

                MyCmd = New OleDbCommand("delete from " & nomTable, BaseUtil)
                MyCmd.ExecuteNonQuery()
            Next

        Catch excpt As Exception
            AfficherException(excpt, "", "")
            Return False
        Finally
            BaseUtil.Close()
        End Try

        Return True
    End Function

    ''' <summary>
    ''' The count comes from the agfuser rows in the system base, not from user files found on disk.
    ''' </summary>
    Public Function DeterminerNombreUtilisateurs() As Integer
        ' Compte le nombre d'utilisateurs declares.

        Return LireElement("select count(*) from agfuser", iSysteme.Base, Nothing)

    End Function

    ''' <summary>
    ''' Returns False without creating anything when the backup folder does not exist. The data
    ''' folder is the directory that holds the user's database file, so the files stored beside that
    ''' database are the ones backed up.
    ''' </summary>
    Public Function SauvegarderDonnees(ByVal Utilisateur As Integer, ByVal DossierSauvegarde As String, ByVal Compressee As Boolean) As Boolean
        ' Execute la sauvegarde des donnees

        Dim CheminBase As String
        Dim DossierDonnees As String

        AjouterAntislash(DossierSauvegarde)
        If Not Directory.Exists(DossierSauvegarde) Then
            Return False
        End If

        CheminBase = DeterminerCheminBaseUtilisateur(Utilisateur)
        DossierDonnees = Path.GetDirectoryName(CheminBase)

        Try
            ' Compressed mode writes a single Valreren.zip with the files matching ag*.* from the
            ' data folder. Otherwise the whole data folder goes into a subfolder named after the
            ' user, e.g. user 3 gives "03\".
            If Compressee Then
                ' On sauvegarde tous les fichiers du dossier (et seulement eux)
                ZipperDossier(DossierDonnees, DossierSauvegarde & "Valreren.zip", "ag*.*")
            Else
                ' On sauvegarde tout le dossier (fichiers et sous-dossiers)
                ' dans un dossier du nom de l'utilisateur
                DossierSauvegarde += Format(Utilisateur, "00")
                AjouterAntislash(DossierSauvegarde)
                ' The per-user subfolder is created inside the existing backup folder when needed,
                ' before the data folder is copied into it.
                If Not Directory.Exists(DossierSauvegarde) Then
                    Directory.CreateDirectory(DossierSauvegarde)
                End If
                CopierDossier(DossierDonnees, DossierSauvegarde, True, True)
            End If
        Catch exc As Exception
            ' Any failure while zipping or copying is shown and reported to the caller as False.
            AfficherException(exc, "", "")
            Return False
        End Try

        Return True

    End Function

End Module
