Public Class uiSauvegardeRestauration

    ''' ------------------------------------------------------------------------
    ''' <summary>Détermine la cible réelle d'une sauvegarde ou d'une restauration</summary>
    ''' <param name="Choix">Type de cible choisie par l'utilisateur</param>
    ''' <param name="Cible">Cible choisie par l'utilisateur</param>
    ''' <returns>La cible réelle</returns>
    ''' ------------------------------------------------------------------------
    Public Shared Function DeterminerCibleReelle(Choix As Integer, Cible As String) As String
        If Choix = 1 Then
            Return Cible & "Valreren.zip"
        ElseIf Choix = 2 Then
            If Right(Cible, 2) = ":\" Then
                Return Cible & "Valreren\" & Format(Params.iUtilisateur.Numero, "00") & "\"
            End If
            Return Cible & Format(Params.iUtilisateur.Numero, "00") & "\"
        Else
            Return Cible
        End If
    End Function


    ''' <summary>
    ''' Retourne un objet Folder .Net accessible par Namespace
    ''' </summary>
    ''' <param name="namespaceStr">dossier cible de la retournée</param>
    ''' <returns>objet Folder du Shell32</returns>
    Private Shared Function GetShell32NameSpaceFolder(namespaceStr As String) As Shell32.Folder
        ' Late-bound Shell.Application. If NameSpace cannot resolve the path it returns Nothing,
        ' and the caller's Items() call then falls into its generic exception handler.
        Dim shellApp = CreateObject("Shell.Application")
        Dim shellAppType = shellApp.GetType()
        Return CType(shellAppType.InvokeMember("NameSpace", System.Reflection.BindingFlags.InvokeMethod, Nothing, shellApp, New Object() {namespaceStr}), Shell32.Folder)
    End Function

    ''' <summary>
    ''' Copies the user's files either into DossierDestination\NN\ or into a staging folder in the
    ''' Windows temp folder. The staging folder is laid out as Valreren\NN\ and zipped to
    ''' DossierDestination\Valreren.zip. Restaurer reads that inner Valreren folder, so the two layouts
    ''' must match. User parameters are reloaded whatever the outcome.
    ''' </summary>
    Public Shared Sub Sauvegarder(ByVal DossierDestination As String, ByVal Compresse As Boolean)
        Dim UrlUserDirectorySpecification As String = Format(Params.iUtilisateur.Numero, "00") & "\"
        Dim DossierUserTemporaire, DossierDeCompression, DossierStockageReel As String
        ' déclaration des objets Shell32
        Dim Shell32FolderOrigine, Shell32FolderDestination As Shell32.Folder

        Try

            ' ETAPE 1
            ' INITIALISATION DU PROCESSUS DE SAUVEGARDE
            ' On détermine si on compresse en zip
            If Compresse = True Then
                ' Sauvegarde en format compresse
                ' On utilise le dossier temporaire de windows pour créer le zip
                DossierUserTemporaire = DossierTemporaireWindows()
                AjouterAntislash(DossierUserTemporaire)
                ' A staging folder left by an interrupted run is deleted before reuse, so stale
                ' files cannot end up in the new zip.
                DossierDeCompression = DossierUserTemporaire & "Valreren.zip.tmp"
                AjouterAntislash(DossierDeCompression)

                ' Nettoyage si doublon présent
                If IO.Directory.Exists(DossierDeCompression) Then
                    IO.Directory.Delete(DossierDeCompression, True)
                End If

                ' Nettoyage si blocage entre 2 sauvegardes
                If IO.Directory.Exists(DossierDeCompression & "Valreren\") Then
                    IO.Directory.Delete(DossierDeCompression & "Valreren\", True)
                End If

                ' Création du dossier TMP vide et du sous-dossier "Valreren\" du zip
                IO.Directory.CreateDirectory(DossierDeCompression & "Valreren\")

                IO.Directory.CreateDirectory(DossierDeCompression & "Valreren\" & UrlUserDirectorySpecification)
                ' On indique que le dossier Valreren\ de l'utilisateur à sauvegarder se trouve là
                DossierStockageReel = DossierDeCompression & "Valreren\" & UrlUserDirectorySpecification

            Else
                ' Sauvegarde en format fractionne
                ' Sauvegarde en format "non compresse"
                DossierDeCompression = ""

                ' ETAPE 2 : VERIFICATION DU CHEMIN  DE DESTINATION
                ' On vérifie si le dossier de destination existe dans le chemin spécifié
                DossierUserTemporaire = DossierDestination
                AjouterAntislash(DossierUserTemporaire)

                If Not IO.Directory.Exists(DossierUserTemporaire) Then
                    ' Erreur "le chemin spécifié n'existe pas"
                    Throw New IO.DirectoryNotFoundException("Le dossier " & DossierUserTemporaire & " n'existe pas")
                End If

                ' On vérifie en 2ème si le sous-dossier de l'utilisateur existe déjà dans le chemin de destination
                ' et on le supprime si c'est le cas
                If IO.Directory.Exists(DossierUserTemporaire & UrlUserDirectorySpecification) Then
                    ' An earlier backup of the same user is replaced as a whole, not merged. Files
                    ' no longer in the user's folder do not survive in it.
                    IO.Directory.Delete(DossierUserTemporaire & UrlUserDirectorySpecification, True)
                End If
                If IO.File.Exists(DossierUserTemporaire & UrlUserDirectorySpecification) Then
                    IO.File.Delete(DossierUserTemporaire & UrlUserDirectorySpecification)
                End If

                ' On créer le sous-dossier de l'utilisateur dans le dossier de destination
                IO.Directory.CreateDirectory(DossierUserTemporaire & UrlUserDirectorySpecification)

                ' On indique que le dossier Valreren\ de l'utilisateur à sauvegarder se trouve là
                DossierStockageReel = DossierUserTemporaire & UrlUserDirectorySpecification

            End If

            ' ETAPE 3 : COPIE DES FICHIERS ET DOSSIERS APPROPRIES
            ' On ferme la base de l'utilisateur avant de le sauvegarder
            Params.FermerBaseUtilisateur()

            ' The base was closed just above, so its file is not locked while being copied.
            Shell32FolderOrigine = GetShell32NameSpaceFolder(Params.iUtilisateur.DossierUtilisateur)
            Shell32FolderDestination = GetShell32NameSpaceFolder(DossierStockageReel)

            For Each FI As Shell32.FolderItem In Shell32FolderOrigine.Items()

                ' Only names longer than two characters qualify. Among them, these are copied:
                ' names starting with AG, four-character year folders starting with 19 or 20 (such
                ' as 2024), names starting with 2035 and ending in INI, names containing TDFC, and
                ' names starting with REFUS. And binds tighter than Or in this test.
                If Len(FI.Name) > 2 Then ' modif après 31/12/99 : les fichiers dont les 2 premiers caractères sont des chiffres ne sont pas remontées
                    ' Ajout du Or de façon à bien translater les exercices 20xx après 2019
                    If Mid(UCase$(FI.Name), 1, 2) = "AG" Or UCase$(FI.Name) = "VALREREN.MDB" Or Len(FI.Name) = 4 And (Mid(UCase$(FI.Name), 1, 2) = "19" _
                                                        Or Mid$(UCase$(FI.Name), 1, 2) = "20") _
                                                        Or Mid(FI.Name, 1, 4) = "2035" And UCase$(Mid(FI.Name, Len(FI.Name) - 2, 3)) = "INI" _
                                                        Or InStr(UCase$(FI.Name), "TDFC") <> 0 _
                                                        Or Mid$(UCase$(FI.Name), 1, 6) = "REFUS." Then
                        ' COPIE DU FICHIER ASSOCIE SI TOUTES LES CONDITIONS REQUISES SUPRA, SONT VERIFIEES

                        Shell32FolderDestination.CopyHere(FI, 16)

                    End If
                End If

            Next

            ' ETAPE 4 : COMPRESSION DU REPERTOIRE TEMPORAIRE DANS LE ZIP
            If Compresse = True Then
                ' The staging folder is removed only after zipping succeeds. Otherwise it stays
                ' until the next compressed backup clears it.
                Dim zip As New FileZipWrapper
                AjouterAntislash(DossierDestination)
                zip.ZipFolder(DossierDeCompression, DossierDestination & "Valreren.zip")
                System.IO.Directory.Delete(DossierDeCompression, True)
            End If

            ' les exceptions possibles sont capturées
        Catch DirNotFoundException As IO.DirectoryNotFoundException
            ' Path, I/O and access errors are shown as a plain message under Titre00058. Anything
            ' else goes to the generic exception display.
            Outils.Erreur(DirNotFoundException.Message, "", "", "Titre00058", MsgBoxStyle.Exclamation)
        Catch IOException As IO.IOException
            Outils.Erreur(IOException.Message, "", "", "Titre00058", MsgBoxStyle.Exclamation)
        Catch UnauthorizedException As UnauthorizedAccessException
            Outils.Erreur(UnauthorizedException.Message, "", "", "Titre00058", MsgBoxStyle.Exclamation)
        Catch ex As Exception
            AfficherException(ex, "", "")
        End Try

        ' Si l'ordinateur est éteint après la fermeture de la session (W98SE)
        ' cela pose des problèmes concernant le réseau si la commande est
        ' de recharger les paramètres utilisateur ici.
        Params.ChargerParametresUtilisateur(Params.iUtilisateur.Numero, 0)

    End Sub

    ''' <summary>
    ''' In compressed mode, every folder under Valreren in the zip is copied into the application
    ''' folder under its own NN name, whatever the current user. Folder mode copies
    ''' DossierOrigine\NN\ into the current user's folder. Existing files are overwritten, and files
    ''' absent from the backup remain.
    ''' </summary>
    Public Shared Sub Restaurer(ByVal DossierOrigine As String, ByVal Compresse As Boolean)
        Dim UrlUserSpecifique As String = Format(Params.iUtilisateur.Numero, "00") & "\"
        Dim Shell32FolderOrigine As Shell32.Folder, Shell32FolderDestination As Shell32.Folder
        Dim sErr As String = ""

        Try
            ' ETAPE 1 : VERIFICATION DU CHEMIN SOURCE
            AjouterAntislash(DossierOrigine)

            If Compresse = True Then
                ' Restauration au format compresse
                If IO.File.Exists(DossierOrigine & "Valreren.zip") = False Then
                    sErr = LireChaine("Err00037")
                    sErr = sErr.Replace("%1", DossierOrigine & "Valreren.zip")
                    Outils.Erreur(sErr, "", "", "Titre00062", MsgBoxStyle.Exclamation)
                    ' The base is still open here, and the reload and structure check below are
                    ' skipped.
                    Exit Sub
                End If

                Shell32FolderOrigine = GetShell32NameSpaceFolder(DossierOrigine & "Valreren.zip\Valreren")
                Shell32FolderDestination = GetShell32NameSpaceFolder(Application.StartupPath)
            Else
                ' on verifie si le chemin source contient bien un dossier de l'user
                If IO.Directory.Exists(DossierOrigine & UrlUserSpecifique) = False Then
                    sErr = LireChaine("Err00036")
                    sErr = sErr.Replace("%1", DossierOrigine & UrlUserSpecifique)

                    Outils.Erreur(sErr, "", "", "Titre00062", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
                ' Restauration au format non compresse
                Shell32FolderOrigine = GetShell32NameSpaceFolder(DossierOrigine & UrlUserSpecifique)
                Shell32FolderDestination = GetShell32NameSpaceFolder(Params.iUtilisateur.DossierUtilisateur)
            End If

            ' ETAPE 3 : COPIE DES FICHIERS ET DOSSIERS APPROPRIES
            ' On ferme la base de l'utilisateur avant de la restaurer
            Params.FermerBaseUtilisateur()

            For Each iShellItem As Shell32.FolderItem In Shell32FolderOrigine.Items()
                ' Flag 16 answers Yes to All in any shell dialog, so files are overwritten without
                ' prompting.
                Shell32FolderDestination.CopyHere(iShellItem, 16)
            Next

        Catch ex As Exception

            AfficherException(ex, "", "")

        End Try
        ' This also runs after a failed copy. The structure check then compares the restored base
        ' with the reference base.
        Params.ChargerParametresUtilisateur(Params.iUtilisateur.Numero, 0)

        StructureBase.VerifierStructureBase(Params.iSysteme.CheminBaseReference, Params.iUtilisateur.CheminBase, True, True)

    End Sub

End Class
