' Shared helpers used across the program. They read and write INI files, which backs the DDE
' exchange in DDE_LireLibelle, and they show and log errors through LireChaine, Journal and the
' Params settings. They also launch external tools and open addresses, report the file version,
' derive a build date and the maintenance codes, and offer wait loops that keep the UI pumping
' messages. The INI readers load the whole file on each call, so every read sees the latest write,
' including writes by another process.
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Reflection

Public Module Outils

    'Déclaration des appels API
    Public Declare Function GetPrivateProfileInt Lib "kernel32" Alias "GetPrivateProfileIntA" _
      (ByVal lpApplicationName As String, _
       ByVal lpKeyName As String, _
       ByVal nDefault As Integer, _
       ByVal lpFileName As String) As Integer

    ' Fichiers INI lus et écrits ici (kernel32 n'existe pas sous Mono) : [section] puis clé=valeur,
    ' sections et clés sans distinction de casse ; la valeur lue est rendue dans lpReturnedString.
    Public Function GetPrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String,
                                            ByRef lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
        ' A missing file gives an empty list, so the lookup fails and the default is returned.
        Dim lignes As List(Of String) = LireIni(lpFileName)
        Dim i As Integer = ChercherCleIni(lignes, lpApplicationName, lpKeyName)
        ' The value is the text after the first '=', trimmed, and cut to nSize - 1 characters as a
        ' fixed-size buffer would be. With nSize 255, at most 254 characters come back.
        lpReturnedString = Left(If(i < 0, lpDefault, lignes(i).Substring(lignes(i).IndexOf("=") + 1).Trim), nSize - 1)
        ' Returns the length of what was stored, which is 0 for an empty value or empty default;
        ' callers use it to cut their buffer.
        Return lpReturnedString.Length
    End Function

    Public Function WritePrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
        Dim lignes As List(Of String) = LireIni(lpFileName)
        Dim i As Integer = ChercherCleIni(lignes, lpApplicationName, lpKeyName)
        If i >= 0 Then
            ' The whole line is rewritten, so the key keeps the caller's spelling and any spaces
            ' around '=' are dropped.
            lignes(i) = lpKeyName & "=" & lpString
        Else
            ' The section header is matched case-insensitively after trimming the line. A missing
            ' section is appended at the end of the file.
            i = lignes.FindIndex(Function(l) String.Compare(l.Trim, "[" & lpApplicationName & "]", True) = 0)
            If i < 0 Then lignes.Add("[" & lpApplicationName & "]") : i = lignes.Count - 1
            ' la clé s'ajoute à la fin de la section
            Do
                ' The loop starts one past the header and stops at the next '[' line or at the
                ' end. The key therefore goes after any blank or comment lines at the end of the
                ' section.
                i += 1
            Loop While i < lignes.Count AndAlso Not lignes(i).Trim.StartsWith("[")
            lignes.Insert(i, lpKeyName & "=" & lpString)
        End If
        ' The file is rewritten in full in the system ANSI encoding, the same encoding LireIni
        ' reads. Write errors propagate, so the constant 1 is returned only on success.
        File.WriteAllLines(lpFileName, lignes, System.Text.Encoding.Default)
        Return 1
    End Function

    Private Function LireIni(ByVal Fichier As String) As List(Of String)
        ' A missing file reads as empty, so a first write creates it.
        If Not File.Exists(Fichier) Then Return New List(Of String)
        Return New List(Of String)(File.ReadAllLines(Fichier, System.Text.Encoding.Default))
    End Function

    ' Index de la ligne clé=valeur de la section, -1 si elle n'y est pas.
    Private Function ChercherCleIni(ByVal Lignes As List(Of String), ByVal Section As String, ByVal Cle As String) As Integer
        ' Lines before the first header belong to no section and never match. Each header line
        ' switches the flag, so only keys under the requested section are tested.
        Dim dansSection As Boolean = False
        For i As Integer = 0 To Lignes.Count - 1
            Dim l As String = Lignes(i).Trim
            If l.StartsWith("[") Then
                dansSection = String.Compare(l, "[" & Section & "]", True) = 0
            ElseIf dansSection AndAlso l.Contains("=") AndAlso String.Compare(l.Substring(0, l.IndexOf("=")).Trim, Cle, True) = 0 Then
                Return i
            End If
        Next
        Return -1
    End Function

    Public Declare Function GetTempPath Lib "kernel32" Alias "GetTempPathA" (ByVal nBufferLength As Integer, ByVal lpBuffer As String) As Integer

    Public Declare Function GetTickCount Lib "kernel32" () As Integer

    Public Sub AfficherException(ByVal TheEx As System.Exception,
                                    Optional ByVal ChaineTitre As String = "",
                                    Optional ByVal MessageTitre As String = "")
        'Journalisation et affichage d'une exception
        Try
            Dim message, Titre As String
            'Vérification des fenêtres ouvertes
            Dim i As Integer = 0
            ' Open MDI children of type frmAttendre are closed through FermerFenetreAttente before
            ' the message is shown.
            For i = 0 To iParametresUI.FenetrePrincipale.MdiChildren.Length - 1
                Dim f As Form = iParametresUI.FenetrePrincipale.MdiChildren(i)
                If TypeOf f Is frmAttendre Then FermerFenetreAttente(f)
            Next i

            'Constitution du message
            If MessageTitre <> "" Then
                Titre = MessageTitre
            ElseIf ChaineTitre = "" Then
                Titre = LireChaine("ErreurDefaut")
                If ChaineTitre.Trim = "" Then Titre = "Valreren a rencontré une erreur"
            Else
                Titre = LireChaine(ChaineTitre)
            End If

            'Spécialisation des erreurs les plus courantes
            message = ""
            message += Titre + vbCrLf + vbCrLf
            If TypeOf TheEx Is System.Data.DBConcurrencyException Then
                message += LireChaine("Err00086")
            ElseIf TypeOf TheEx Is System.Data.DeletedRowInaccessibleException Then
                message += LireChaine("Err00087")
            ElseIf TypeOf TheEx Is System.Data.RowNotInTableException Then
                message += LireChaine("Err00087")
            ElseIf TypeOf TheEx Is System.Data.DuplicateNameException Then
                message += LireChaine("Err00088")
            ElseIf TypeOf TheEx Is OleDb.OleDbException Then
                Dim lastError = LireErreurOleDB(TheEx)
                ' For these two SQLState values the message is replaced rather than appended to,
                ' so the title is not shown either.
                If lastError = "3086" Or lastError = "3073" Then 'on donne un message plus clair pour ces 2 cas
                    message = LireChaine("MsgRODatabase2")
                Else
                    If lastError <> "" Then message += "Erreur : " + lastError + vbCrLf
                    message += "Source : " + TheEx.Source + vbCrLf + vbCrLf
                    message += "Description : " + TheEx.Message + vbCrLf + vbCrLf
                    message += TheEx.StackTrace
                End If

            Else
                message += "Source : " + TheEx.Source + vbCrLf + vbCrLf
                message += "Description : " + TheEx.Message + vbCrLf + vbCrLf
                message += TheEx.StackTrace
            End If

            'Affichage du message
            MsgBox(message, MsgBoxStyle.Critical, Nothing)

            'Tracage
            If Params.iDeveloppement.ModeDeveloppement Then
            End If
            ' The message is always written to the journal. The full text goes to Exceptions.log
            ' only when LogExceptions is set, appended after a timestamp and followed by an
            ' 80-dash separator.
            Journal("ERREUR SYSTEME : " + TheEx.Message, True)
            If Params.iSysteme.LogExceptions Then
                Journal("    (Detail de l'Exception dans le fichier 'Exceptions.log')", True)
                Dim w As New StreamWriter(Application.StartupPath + "\Exceptions.log", True)
                w.WriteLine(vbCrLf + "Le : " & Now.ToLongDateString + " " + Now.ToLongTimeString + vbCrLf)
                w.WriteLine(message)
                w.WriteLine(New String("-"c, 80))
                w.Close()
            End If
        Catch ex As Exception
            ' If showing or logging fails, the original exception is rethrown instead of the one
            ' raised here.
            Throw TheEx
        End Try
    End Sub

    Public Sub AfficherExceptionDemarrage(ByVal fonction As String, ByVal ex As Exception)
        ' Used at startup, so it builds its text from literals and does not call LireChaine.
        MsgBox("Impossible de démarrer Valreren" + vbCrLf + vbCrLf +
                      "Erreur dans la fonction '" + fonction + "'." + vbCrLf + vbCrLf +
                      "Vérifiez la configuration et les autorisations d'accès du Framework." + vbCrLf + vbCrLf +
                      "Erreur dans " + ex.Source + vbCrLf + vbCrLf +
                         ex.Message + vbCrLf + vbCrLf + ex.StackTrace,
                   MsgBoxStyle.Critical, "Valreren : Erreur de démarrage")
    End Sub

    Public Function LireErreurOleDB(ByVal e As OleDb.OleDbException) As String
        ' Only the SQLState of the first entry in the error collection is used. It returns an
        ' empty string when the collection is empty, and AfficherException then omits the "Erreur"
        ' line.
        If e.Errors.Count > 0 Then Return e.Errors(0).SQLState
        Return ""
    End Function

    'Simple method to demonstrate display of the Exception 
    ' details from the .NET OleDbException class
    Public Sub DisplayOleDbErrorCollection(ByVal exception As OleDb.OleDbException)
        Dim i As Int32
        For i = 0 To exception.Errors.Count - 1
            ' Each error is written to the console as one block, with fields separated by carriage
            ' returns.
            Console.WriteLine("Index #" + i.ToString() + ControlChars.Cr + "Message: " + exception.Errors(i).Message + ControlChars.Cr + "Native: " + exception.Errors(i).NativeError.ToString() + ControlChars.Cr + "Source: " + exception.Errors(i).Source + ControlChars.Cr + "SQL: " + exception.Errors(i).SQLState + ControlChars.Cr + "")
        Next
        ' Blocks until a line is entered on the console.
        Console.ReadLine()
    End Sub

    Public Function GetApplicationVersion(ByVal Exename As String, ByVal WithBuild As Boolean, ByVal WithPrivate As Boolean, Optional ByVal FormatXdotX As Boolean = False) As String
        'Retourne x.y.build.private
        Dim retour As String
        Dim version As FileVersionInfo = FileVersionInfo.GetVersionInfo(Exename)
        If FormatXdotX Then
            retour = version.FileMajorPart & "." & version.FileMinorPart
        Else
            If Not WithBuild And Not WithPrivate Then
                retour = version.FileMajorPart & "." & version.FileMinorPart & "." & version.FileBuildPart
            Else
                retour = version.FileMajorPart & "." & version.FileMinorPart
            End If
            If WithBuild Then retour = retour & "." & version.ProductBuildPart
            If WithPrivate Then retour = retour & "." & version.ProductPrivatePart
        End If
        Return retour
    End Function

    Public Function GetApplicationDate(ByVal Exename As String, ByVal withTime As Boolean) As String
        'Retourne la date de la version déduite du Build et Private Build de l'assemblée
        Dim retour As String

        Try
            ' The version is read from Params.iSysteme.ExecutableAg, not from Exename. Any
            ' failure, such as a missing file, returns an empty string.
            Dim version As FileVersionInfo = FileVersionInfo.GetVersionInfo(Params.iSysteme.ExecutableAg)
            retour = GetDateFromVersion(version.FileBuildPart, version.FilePrivatePart, withTime)
        Catch ex As Exception
            retour = ""
        End Try
        Return retour
    End Function

    Public Function GetDateFromVersion(ByVal build As Integer, ByVal revision As Integer, ByVal withTime As Boolean) As String
        'calcule date/heure à partir du build et revision
        Dim res As String
        ' The build number counts days from this origin, and the revision counts two-second steps.
        ' For example, build 31 with revision 21600 gives 1 February of that year at 12:00:00,
        ' because 21600 × 2 = 43200 seconds. Formatting uses the current culture.
        Dim dt As New System.DateTime(2000, 1, 1)
        If withTime Then
            dt = dt.AddDays(build)
            res = dt.AddSeconds(revision * 2).ToString
        Else
            res = dt.AddDays(build).ToShortDateString
        End If
        Return res
    End Function

    Public Sub OuvrirURL(ByVal URL As String)
        ' Là où le système n'ouvre pas lui-même une adresse ou un dossier (Mono), le programme OuvrirExe le fait.
        If NothingDonneVide(Params.iSysteme.OuvrirExe) = "" Then Process.Start(URL) Else Process.Start(Params.iSysteme.OuvrirExe, """" & URL.Replace("\"c, Path.DirectorySeparatorChar) & """")
    End Sub

    Public Sub OuvrirCMD()
        Try
            Process.Start(Params.iSysteme.CmdExe)
        Catch ex As System.Exception
            Try
                ' If the configured shell fails to start, command.com is tried before the error
                ' box is shown.
                Process.Start("command.com")
            Catch ex2 As Exception
                Erreur("", "MsgInvalidCMD")
            End Try
        End Try
    End Sub

    Public Sub OuvrirControlPanel()
        Try
            Process.Start(Params.iSysteme.ControlExe)
        Catch ex As System.Exception
            Erreur("", "MsgInvalidControlPanel")
        End Try
    End Sub

    Public Sub OuvrirCalculatrice()
        Try
            Process.Start(Params.iSysteme.CalcExe)
        Catch ex As System.Exception
            Erreur("", "MsgInvalidCalc")
        End Try
    End Sub

    Public Sub OuvrirExplorer()
        Try
            Process.Start(Params.iSysteme.ExplorerExe)
        Catch ex As System.Exception
            Erreur("", "MsgInvalidExplorer")
        End Try
    End Sub

    Public Sub OuvrirBlocNotes()
        Try
            Process.Start(Params.iSysteme.NotepadExe)
        Catch ex As System.Exception
            Erreur("", "MsgInvalidNotepad")
        End Try
    End Sub

    Public Sub Erreur(Optional ByVal Texte As String = "",
                            Optional ByVal ChaineTexte As String = "", _
                            Optional ByVal Titre As String = "", _
                            Optional ByVal ChaineTitre As String = "", _
                            Optional ByVal Style As MsgBoxStyle = MsgBoxStyle.Exclamation)
        Dim message, Sujet As String

        ' Literal text takes priority over a resource key, and a resource key over the fixed
        ' French default. The title follows the same order.
        If Texte = "" Then
            If ChaineTexte = "" Then
                message = "Une erreur est survenue..."
            Else
                message = LireChaine(ChaineTexte)
            End If
        Else
            message = Texte
        End If

        If Titre = "" Then
            If ChaineTitre = "" Then
                Sujet = "Erreur"
            Else
                Sujet = LireChaine(ChaineTitre)
            End If
        Else
            Sujet = Titre
        End If
        MsgBox(message, Style, Sujet)
    End Sub

    'Retourne les positions les plus basses et à droite qui limitent les Ecrans
    Public Function LimiteEcrans() As Size

        ' The result starts at 0, so screens placed at negative coordinates do not lower it. With
        ' 1920×1080 at the origin and 1280×1024 starting at x = 1920, the result is 3200 × 1080.
        Dim retour As New Size(0, 0)
        Dim ecran As Screen
        For Each ecran In Screen.AllScreens
            If ecran.Bounds.Right > retour.Width Then retour.Width = ecran.Bounds.Right
            If ecran.Bounds.Bottom > retour.Height Then retour.Height = ecran.Bounds.Bottom
        Next

        Return retour
    End Function

    Public Function DDE_LireLibelle() As String
        ' Méthode pour  Windows 98, Me, NT (avec service pack), 2000, XP

        Dim sFromIni, sBuffer As String
        Dim Valeur As Long
        Dim LormeniaDdeApplication As String
        Dim LormeniaDdeFile As String
        Dim sChaine1 As String
        Dim sChaine2 As String
        Dim sChaine3 As String
        Dim FinSchedule As Date

        sFromIni = ""
        sBuffer = ""
        ' An application of "*" turns the DDE lookup off.
        If Params.iUtilisateur.DDE_Applic = "*" Then
            Return ""
        End If

        Try
            LormeniaDdeApplication = Params.iSysteme.CheminApplication
            OutilsConv.AjouterAntislash(LormeniaDdeApplication)
            LormeniaDdeApplication = LormeniaDdeApplication + "DDEclient.exe"

            LormeniaDdeFile = Params.iSysteme.CheminApplication
            OutilsConv.AjouterAntislash(LormeniaDdeFile)
            LormeniaDdeFile = LormeniaDdeFile + "DDEclient.ini"

            ' The request goes into the [in] section of DDEclient.ini, and [out] result is set to
            ' "*" as a marker. Then DDEclient.exe is started. The swapped sChaine variables still
            ' pass section first and key second.
            If File.Exists(LormeniaDdeApplication) Then
                sChaine1 = "in"
                sChaine2 = "applic"
                Valeur = WritePrivateProfileString(sChaine1, sChaine2, Params.iUtilisateur.DDE_Applic, LormeniaDdeFile)
                sChaine2 = "in"
                sChaine1 = "file"
                Valeur = WritePrivateProfileString(sChaine2, sChaine1, Params.iUtilisateur.DDE_File, LormeniaDdeFile)
                sChaine1 = "in"
                sChaine2 = "name1"
                Valeur = WritePrivateProfileString(sChaine1, sChaine2, Params.iUtilisateur.DDE_Name1, LormeniaDdeFile)
                sChaine2 = "in"
                sChaine1 = "name2"
                Valeur = WritePrivateProfileString(sChaine2, sChaine1, Params.iUtilisateur.DDE_Name2, LormeniaDdeFile)
                sChaine1 = "out"
                sChaine2 = "result"
                sChaine3 = "*"
                Valeur = WritePrivateProfileString(sChaine1, sChaine2, sChaine3, LormeniaDdeFile)
                Process.Start(LormeniaDdeApplication)
                ' Polls the INI file for up to 3 seconds until result differs from "*", pumping
                ' messages so the UI stays responsive.
                FinSchedule = DateAdd(DateInterval.Second, 3, Now)
                Do
                    sFromIni = New String(" "c, 255)
                    sChaine3 = "out"
                    sChaine2 = "result"
                    sChaine1 = ""
                    Valeur = GetPrivateProfileString(sChaine3, sChaine2, sChaine1, sFromIni, 255, LormeniaDdeFile)
                    ' GetPrivateProfileString already returns the exact length, so this cut keeps
                    ' the value unchanged.
                    sFromIni = Left(sFromIni, Valeur)
                    Application.DoEvents()
                Loop While Now < FinSchedule And sFromIni = "*"

                ' On timeout or an empty answer, the value under resultnew is used instead.
                If sFromIni = "*" Or sFromIni = "" Then
                    sBuffer = New String(" "c, 255)
                    sChaine1 = "out"
                    sChaine2 = "resultnew"
                    sChaine3 = ""
                    Valeur = GetPrivateProfileString(sChaine1, sChaine2, sChaine3, sBuffer, 255, LormeniaDdeFile)
                    If Valeur > 0 Then
                        sBuffer = Mid(sBuffer, 1, Valeur)
                        sFromIni = sBuffer
                    Else
                        sFromIni = ""
                    End If
                End If
            Else
                ' Without the client program, only resultnew from the INI file is read. If that
                ' file is missing, the result is empty.
                sBuffer = New String(" "c, 255)
                sChaine3 = "out"
                sChaine2 = "resultnew"
                sChaine1 = ""
                Valeur = GetPrivateProfileString(sChaine3, sChaine2, sChaine1, sBuffer, 255, LormeniaDdeFile)
                If Valeur > 0 Then
                    sBuffer = Mid(sBuffer, 1, Valeur)
                    sFromIni = sBuffer
                Else
                    sFromIni = ""
                End If
            End If
        Catch e As Exception
            'rien
        End Try

        Return sFromIni
    End Function

    Public Sub Attendre(ByRef sec As Short)
        ' sec = nombre de secondes

        Dim FinSchedule As Date
        ' Busy-waits until the wall-clock deadline, calling DoEvents without sleeping. sec is
        ' passed ByRef but not changed.
        FinSchedule = DateAdd(DateInterval.Second, sec, Now)
        Do
            System.Windows.Forms.Application.DoEvents()
        Loop While Now < FinSchedule
    End Sub

    Public Sub AttendreEnMsec(ByVal attente_globale_ms As Long, ByVal arret_a_chaque_boucle_ms As Long)
        'arrete l'exécution pendant attente_globale_ms millisecondes
        'toutes les arret_a_chaque_boucle_ms ms il y a un DoEvents et une mise en pause
        'A partir de .NET, l'utilisation de cette fonction est peu recommandée car
        'elle multiplie le nombre de threads
        On Error GoTo L0

        Dim fintraitement As Long
        Dim tick As Long
        ' GetTickCount is a signed 32-bit millisecond counter. The deadline is computed in Long,
        ' so it can exceed the counter range.
        fintraitement = GetTickCount() + attente_globale_ms
        Do
            tick = fintraitement - GetTickCount()
            ' If the remaining time exceeds the whole wait, the counter has moved backward (for
            ' example, its signed value wrapped). The deadline is then restarted from the current
            ' count.
            If tick > attente_globale_ms Then 'cas où tickcount a démarré
                fintraitement = GetTickCount() + attente_globale_ms
            End If
            System.Windows.Forms.Application.DoEvents()
            ' With 500 ms in total and 50 ms per step, the loop runs about ten times. A step of 0
            ' spins on DoEvents alone. Any error jumps to L0 and ends the wait.
            If arret_a_chaque_boucle_ms > 0 Then ArreterExecution(arret_a_chaque_boucle_ms)
        Loop While tick > 0
L0:
    End Sub

    Public Sub ArreterExecution(ByVal msec As Long)
        ' CInt raises an overflow error for values beyond the Integer range.
        Threading.Thread.Sleep(CInt(msec))
    End Sub

    Public Sub CalculerCodesMaintenance(ByVal dateheure As Date,
                                   ByRef outAccesFichiers As String, ByRef outDeblocageSoldes As String)
        'calcul du code pour accès base de données fichiers
        Dim strdate, strheure As String
        Dim apresCalcul As Double
        strdate = Format(dateheure, "ddMMyyyy")
        strheure = Format(dateheure, "HHmmss")

        'Calcul à partir de la date et de l'heure
        apresCalcul = Val(Left(strdate, 2)) * Val(Right(strheure, 2)) _
                + Val(Mid(strdate, 3, 2)) * Val(Mid(strheure, 3, 2)) _
                + Val(Right(strdate, 2)) * Val(Left(strheure, 2))

        outAccesFichiers = Format(apresCalcul + 1234, "0000")
        outDeblocageSoldes = Format(apresCalcul + 4321, "0000")
    End Sub

    Public Function DossierTemporaireWindows() As String
        Dim buffer, retour As String
        Dim res As Long
        buffer = New String(" "c, 1024)
        ' The padded buffer is replaced by the framework temp path, so the Left below returns that
        ' path unchanged.
        buffer = IO.Path.GetTempPath() : res = buffer.Length

        retour = Microsoft.VisualBasic.Left(buffer, res)
        Return retour
    End Function

    Public Function EnCoursUtilisation(ByVal fichier As String, Optional ByVal AvecMessage As Boolean = False) As Boolean
        'Teste si le fichier passé en paramètre est utilisé par un process
        'retourne false si pas de fichier
        If Not File.Exists(fichier) Then Return False

        On Error GoTo L0
        ' Append mode opens the file for writing without truncating it. Any failure to open jumps
        ' to L0 and counts as in use, including a read-only file or a denied access.
        Dim fst As New FileStream(fichier, FileMode.Append)
        fst.Close()
        Return False
L0:
        If AvecMessage Then
            Dim message As String
            message = LireChaine("Err00091")
            ' The %FILE% placeholder in the resource text is replaced by the path.
            message = message.Replace("%FILE%", fichier)
            MessageInformation("MsgErreur", , , message)
        End If
        Return True

    End Function

    Private Sub ListerFichiers(ByVal Fichiers As ArrayList,
                                    ByVal Dossier As String, ByVal ErreursRencontrees As ArrayList,
                                    Optional ByVal SelectionFichiers As String = "*.*",
                                    Optional ByVal AvecSousDossiers As Boolean = True)
        'Constitue la liste de tous les fichiers du dossier indiqué et ajoute à la collection
        Try
            'ajout du \ à la fin du dossier
            If Microsoft.VisualBasic.Right(Dossier, 1) <> "\" Then Dossier += "\"

            'Listage des fichiers
            For Each fichier As String In IO.Directory.GetFiles(Dossier, SelectionFichiers)
                Fichiers.Add(fichier)
            Next fichier
            If AvecSousDossiers Then
                ' Recursion shares the same two lists, so all files and all failed folders
                ' accumulate in the caller's collections.
                For Each sd As String In IO.Directory.GetDirectories(Dossier)
                    ListerFichiers(Fichiers, sd, ErreursRencontrees, SelectionFichiers, AvecSousDossiers)
                Next sd
            End If
        Catch ex As Exception
            ' A folder that cannot be read is recorded and skipped. If GetFiles fails, that
            ' folder's subfolders are not visited either.
            ErreursRencontrees.Add(Dossier)
        End Try
    End Sub

    Public Function VersionWindows() As String
        'retourne la version de Windows
        Dim nom As String = ""
        Dim versionInfo As OperatingSystem
        versionInfo = Environment.OSVersion
        With versionInfo
            Select Case .Platform
                Case PlatformID.Win32S
                    nom = "Windows 3.1"
                Case PlatformID.Win32Windows
                    Select Case .Version.Minor
                        Case 0
                            nom = "Windows 95"
                        Case 10
                            ' Windows 98 Second Edition is recognised by "2222" appearing in the
                            ' revision number.
                            If InStr(.Version.Revision.ToString, "2222") Then
                                nom = "Windows 98 Second Edition"
                            Else
                                nom = "Windows 98"
                            End If
                        Case 90
                            nom = "Windows Me"
                        Case Else
                            nom = "Windows Me (?)"
                    End Select
                Case PlatformID.Win32NT ' 2000, XP ou Vista
                    ' A major version above 6 matches no case, so the name falls back to the raw
                    ' numeric form below.
                    Select Case .Version.Major
                        Case 3
                            nom = "Windows NT 3.51"
                        Case 4
                            nom = "Windows NT 4.0"
                        Case 5
                            Select Case .Version.Minor
                                Case 0
                                    nom = "Windows 2000"
                                Case 1
                                    nom = "Windows XP"
                                Case 2
                                    nom = "Windows Server 2003"
                                Case Else
                                    nom = "Windows XP (?)"
                            End Select
                        Case 6
                            Select Case .Version.Minor
                                Case 0
                                    nom = "Windows Vista"
                                Case 1
                                    nom = "Windows 7"
                                Case 2
                                    nom = "Windows 8"
                                Case Else
                                    nom = "Windows 8 (ou >)"
                            End Select
                    End Select
            End Select
            ' The service pack text is appended after the name. The platform and the
            ' major.minor.revision numbers are then added in parentheses, or they form the whole
            ' result when the version is unknown.
            If nom <> "" And .ServicePack <> "" Then nom = nom + " " + .ServicePack
            If nom = "" Then
                nom = .Platform & "/" & .Version.Major & "." & .Version.Minor &
                      "." & .Version.Revision
            Else
                nom = nom + " (" & .Platform & "/" & .Version.Major & "." & .Version.Minor &
                      "." & .Version.Revision & ")"
            End If
        End With
        Return nom
    End Function

End Module
