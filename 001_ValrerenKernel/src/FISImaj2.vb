Imports System.Net
Imports System.IO

Public Module FISImaj2
	''' <summary>
	''' Returns True only once the updater process has been started, and False on every other path.
	''' It needs a non-demo user with a positive number and FISImaj2.exe in the application folder.
	''' When verbose is False, the missing updater, a failed list download and "no update" stay
	''' silent.
	''' </summary>
	Public Function VerifierEtInstallerMAJ(Optional ByVal verbose As Boolean = False) As Boolean
		Dim msg As String
		Dim ok As Boolean
		If iUtilisateur.UtilisateurDemo Or iUtilisateur.Numero <= 0 Then
			Return False
		End If
		Dim cheminFISImaj2 As String = iSysteme.CheminApplication
		OutilsConv.AjouterAntislash(cheminFISImaj2)
		cheminFISImaj2 &= "FISImaj2.exe"
		If Not File.Exists(cheminFISImaj2) Then
			If verbose Then
				msg = Ressources.LireChaine("Msg000124", False)
				msg = msg.Replace("%FILE%", cheminFISImaj2)
				OutilsEcran.MessageErreur("Titre00153", "", "", msg, Nothing, Nothing)
			End If
			Return False
		End If
		' The list is compared against the file version of the main executable, not the version of
		' this assembly.
		If TelechargerListeMAJ(iSysteme.DossierFISImaj, "Ag2035v7") Then
			Dim version = FileVersionInfo.GetVersionInfo(iSysteme.ExecutableAg)
			Dim nomFichierMAJ As String
			nomFichierMAJ = AnalyserListeMAJ(iSysteme.DossierFISImaj, "Ag2035v7", version.FileMajorPart, version.FileMinorPart, version.FileBuildPart)
			' AnalyserListeMAJ returns "" when no line matches, so an empty name means no update.
			If nomFichierMAJ <> "" Then
				msg = Ressources.LireChaine("Msg000118", False)
				msg = msg.Replace("%FILE%", nomFichierMAJ)
				If OutilsEcran.Confirmer("", "Titre00153", msg, "", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
					Dim f = OutilsEcran.OuvrirFenetreAttente("", "Msg000120")
					ok = TelechargerMAJ(iSysteme.DossierFISImaj, nomFichierMAJ)
					OutilsEcran.FermerFenetreAttente(f)
					If ok Then
						If OutilsEcran.Confirmer("", "Titre00153", "", "Msg000121", MsgBoxStyle.OkCancel Or MsgBoxStyle.Critical) = MsgBoxResult.Ok Then
							Try
								' TelechargerMAJ saved the download under the last segment of the
								' URL, so only that name locates it in DossierFISImaj.
								nomFichierMAJ = Path.GetFileName(nomFichierMAJ)
								' A non-.exe download is renamed so the updater gets an
								' executable, e.g. "maj.zip" becomes "maj.exe". Any old file of
								' that name is deleted first because File.Move fails when the
								' destination exists. A failed delete is ignored, and the move's
								' exception then reaches the outer Catch.
								If Path.GetExtension(nomFichierMAJ).ToLower <> ".exe" Then
									Dim exeFileMAJ As String = Path.GetFileNameWithoutExtension(nomFichierMAJ) & ".exe"
									Dim workdir As String = iSysteme.DossierFISImaj
									OutilsConv.AjouterAntislash(workdir)
									Try
										If File.Exists(workdir & exeFileMAJ) Then File.Delete(workdir & exeFileMAJ)
									Catch ex As Exception
									End Try
									File.Move(workdir & nomFichierMAJ, workdir & exeFileMAJ)
									nomFichierMAJ = exeFileMAJ
								End If
								OutilsDev.Journal("Demarrage de la mise a jour de l'application avec le fichier " & nomFichierMAJ, True)
								Dim psi As New ProcessStartInfo()
								psi.FileName = cheminFISImaj2
								' Mono ne démarre pas un programme dans un dossier écrit avec "\" final
								psi.WorkingDirectory = iSysteme.CheminApplication.Replace("\"c, Path.DirectorySeparatorChar)
								' Only the bare file name is passed, not its folder.
								psi.Arguments = nomFichierMAJ
								Process.Start(psi)
								' Returns as soon as the process starts, without waiting for it to
								' finish.
								Return True
							Catch ex As Exception
								Outils.AfficherException(ex, "", "")
								Return False
							End Try
						Else
							Return False
						End If
					Else
						OutilsEcran.MessageInformation("Titre00153", "Msg000119", "", "")
					End If
				End If
			Else
				If verbose Then
					OutilsEcran.MessageInformation("Titre00153", "Msg000123", "", "")
				End If
			End If
		Else
			If verbose Then
				OutilsEcran.MessageInformation("Titre00153", "Msg000122", "", "")
			End If
		End If
		Return False
	End Function

	''' <summary>
	''' Fetches majlogiciel/&lt;produit&gt;.txt from the site into workdir. The old local copy is
	''' deleted only after the download succeeds, so a failed download keeps it. Any exception gives
	''' False.
	''' </summary>
	Public Function TelechargerListeMAJ(workdir As String, produit As String) As Boolean
		Try
			Dim url As String
			OutilsConv.AjouterAntislash(workdir)
			If Not Directory.Exists(workdir) Then
				Directory.CreateDirectory(workdir)
			End If
			url = iSysteme.SiteWebDALNERIA & "/majlogiciel/" & produit & ".txt"
			Dim fic = workdir & produit & ".txt"

			Dim wc As New WebClient()

			Dim binaryFile() As Byte
			binaryFile = wc.DownloadData(url)

			If File.Exists(fic) Then
				File.Delete(fic)
			End If
			File.WriteAllBytes(fic, binaryFile)
		Catch ex As Exception
			Return False
		End Try
		Return True
	End Function

	''' <summary>
	''' Each usable line reads "major,minor,build,url". A line is chosen when its major and minor
	''' equal the running ones and its build is greater. The last such line wins, not the highest
	''' build. For example, with version 7.2.10 and lines for builds 12 then 11, the URL of build 11
	''' is returned.
	''' </summary>
	Public Function AnalyserListeMAJ(workdir As String, produit As String, FileMajorPart As Integer, FileMinorPart As Integer, FileBuildPart As Integer) As String
		Dim cur, url As String
		Dim params() As String
		url = ""
		Try
			OutilsConv.AjouterAntislash(workdir)
			If Not Directory.Exists(workdir) Then
				Directory.CreateDirectory(workdir)
			End If
			cur = workdir & produit & ".txt"
			If Not File.Exists(cur) Then
				Return ""
			End If
			Dim lines() As String = File.ReadAllLines(cur)
			For Each l In lines
				' Blank lines and lines starting with ' or # are skipped.
				If l.Trim = "" Or Left(l, 1) = "'" Or Left(l, 1) = "#" Then
					Continue For
				End If
				params = Split(l, ",")
				' Exactly four fields are required, so a URL containing a comma rejects its line.
				If params.Length <> 4 Then
					Continue For
				End If
				If Not (IsNumeric(params(0)) And IsNumeric(params(1)) And IsNumeric(params(2))) Then
					Continue For
				End If
				If Left(params(3), 7).ToLower <> "http://" And Left(params(3), 8).ToLower <> "https://" Then
					Continue For
				End If
				If CDbl(params(0)) = FileMajorPart And CDbl(params(1)) = FileMinorPart And CDbl(params(2)) > FileBuildPart Then
					url = params(3)
				End If
			Next
		Catch ex As Exception
		End Try
		' A read error ends the scan and returns the URL found so far, or "".
		Return url
	End Function

	Public Function TelechargerMAJ(workdir As String, url As String) As Boolean
		Try
			OutilsConv.AjouterAntislash(workdir)
			If Not Directory.Exists(workdir) Then
				Directory.CreateDirectory(workdir)
			End If
			Dim fic As String = Path.GetFileName(url)
			fic = workdir & fic

			Dim wc As New WebClient()

			Dim binaryFile() As Byte
			binaryFile = wc.DownloadData(url)

			If File.Exists(fic) Then
				File.Delete(fic)
			End If
			File.WriteAllBytes(fic, binaryFile)

		Catch ex As Exception
			' Any failure, network or disk, is reported only as False.
			Return False
		End Try
		Return True
	End Function
End Module
