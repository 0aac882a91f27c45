Imports Valreren.Kernel
Imports Microsoft.Win32
Imports Valreren.Report
Imports System
Imports OleDb
Imports System.Windows.Forms
Imports System.Security.Permissions

Partial Public Class frmMain
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Resets the saved column layout of the grid returned by ChercherDataGridView; with no grid,
  ''' nothing happens. The message names the screen through the grid parent's Text, which replaces
  ''' %ECRAN in Msg000087.
  ''' </summary>
  Private Sub RéinitialiserLaTailleEtLaPositionDesColonnesToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles RéinitialiserLaTailleEtLaPositionDesColonnesToolStripMenuItem1.Click
    Dim ctrl As Control = Me.ChercherDataGridView()
    If Not IsNothing(ctrl) Then
      OutilsGrille.EffacerParametrageColonnes(ctrl, "")
      Dim s As String = Ressources.LireChaine("Msg000087").Replace("%ECRAN", ctrl.Parent.Text)
      OutilsEcran.MessageInformation("Titre00128", "", "", s)
    End If
  End Sub

  Private Sub RéinitialiserToutesLesGrillesDeDonnéesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RéinitialiserToutesLesGrillesDeDonnéesToolStripMenuItem.Click
    ' Every saved grid layout is erased, but only after the user answers Yes.
    If OutilsEcran.Confirmer("", "MsgAttention", "", "Msg000088", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then OutilsGrille.EffacerTousParametragesColonnes()
  End Sub

  Private Sub LexiqueDesMotsclésToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LexiqueDesMotsclésToolStripMenuItem.Click
    ' Opens the lexicon as a modal form in file mode, width 450. AllFormClosed still runs on
    ' closing, and Dispose follows ShowDialog.
    Dim frm As New frmLexique(450, "", frmLexique.eMode.Fichier, Nothing)
    AddHandler frm.FormClosed, AddressOf AllFormClosed
    frm.ShowDialog()
    frm.Dispose()
  End Sub

  Private Sub ImporterUneComptabilitéDeVersionInférieureÀ6ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImporterUneComptabilitéDeVersionInférieureÀ6ToolStripMenuItem.Click
    ' The warning names the current user as a two-digit number followed by the name, so user 3
    ' appears as "03 - " and the name; Msg000102 is appended.
    Dim s As String = Ressources.LireChaine("Msg000101").Replace("%UTIL", Strings.Format(Params.iUtilisateur.Numero, "00") & " - " & Params.iUtilisateur.Nom) & Ressources.LireChaine("Msg000102")
    If OutilsEcran.Confirmer("", "MsgAttention", s, "", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical) = MsgBoxResult.Yes Then
      Dim frm As New frmImportationDeVersion5
      ' The user is reloaded only when the import form returns OK; any other result leaves the
      ' current data loaded.
      If frm.ShowDialog() = DialogResult.OK Then
        'traitement du reload
        RechargerUtilisateur()
      End If
      frm.Dispose()
    End If
  End Sub

  Private Sub EditionDesFichesDimmobilisationsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditionDesFichesDimmobilisationsToolStripMenuItem.Click
    Dim frm As New frmEdition(frmEdition.eMode.EditionDesFichesImmo, Nothing)
    AddHandler frm.FormClosed, AddressOf AllFormClosed
    frm.ShowDialog()
    frm.Dispose()
  End Sub

  Private Sub ExportationDeLaBalanceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportationDeLaBalanceToolStripMenuItem.Click
    ' The personal password is asked for first, and the export screen opens only if MdpPersoOK is
    ' set afterwards.
    SaisieMdpPersonnel(Ressources.LireChaine("Titre00096"))
    If Params.iUtilisateur.MdpPersoOK Then
      Try
        Dim frm As New frmExportBalance
        AddHandler frm.FormClosed, AddressOf AllFormClosed
        ' Opened as a non-modal MDI child, so it is not disposed here; AllFormClosed is attached
        ' for its closing.
        frm.MdiParent = Me
        frm.Show()
      Catch ex As Exception
        Valreren.Kernel.Outils.AfficherException(ex)
      End Try
    End If
  End Sub

  Private Sub ExportationVersUneBaseUTILISATEURValreren5XOu6XToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportationVersUneBaseUTILISATEURValreren5XOu6XToolStripMenuItem.Click
    ' The wait cursor covers the conversion, which runs on the UI thread.
    Me.Cursor = Cursors.WaitCursor
    Reprise.Access2Foxpro()
    Me.Cursor = Cursors.Default
  End Sub

  Private Sub ToolStripSplitButton4_ButtonClick(sender As Object, e As EventArgs) Handles ToolStripSplitButton4.ButtonClick
    ' Dispatches on the button caption, so the action follows the text shown.
    ExecuterBarreOutils(CType(sender, ToolStripSplitButton).Text, Me)
  End Sub

  Private Sub SuiviEtTraitementToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles SuiviEtTraitementToolStripMenuItem1.Click
    ' Same dispatcher with the fixed key "T.P.", whatever the menu caption is.
    ExecuterBarreOutils("T.P.", Me)
  End Sub

  Private Sub SuiviEtTraitementNOEMIEToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles SuiviEtTraitementNOEMIEToolStripMenuItem1.Click
    ' Here the menu item's own caption is the key.
    ExecuterBarreOutils(CType(sender, ToolStripMenuItem).Text, Me)

  End Sub

  Private Sub ImpressionDesTableauxOGToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImpressionDesTableauxOGToolStripMenuItem.Click
    ' Same password gate as the balance export, with its own title.
    SaisieMdpPersonnel(Ressources.LireChaine("Titre00152"))
    If Params.iUtilisateur.MdpPersoOK Then
      Try
        Dim frm As New frmTableauxOG
        AddHandler frm.FormClosed, AddressOf AllFormClosed
        frm.MdiParent = Me
        frm.Show()
      Catch ex As Exception
        Outils.AfficherException(ex)
      End Try
    End If
  End Sub

  ''' <summary>
  ''' Any failure to open the browser is ignored, so the user sees nothing.
  ''' </summary>
  Private Sub AccèsAuSiteWebDALNERIAToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AccèsAuSiteWebDALNERIAToolStripMenuItem.Click
    Try
      'lancement du browser
      Outils.OuvrirURL(Params.iSysteme.SiteWebDALNERIA)
    Catch ex As Exception

    End Try
  End Sub

  Private Sub CalculatriceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CalculatriceToolStripMenuItem.Click
    Outils.OuvrirCalculatrice()
  End Sub

  Private Sub BlocnotesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BlocnotesToolStripMenuItem.Click
    Outils.OuvrirBlocNotes()
  End Sub

  Private Sub ToolStripMenuItem28_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem28.Click
    ' The program folder is passed to OuvrirURL, in the same way as the user folder below.
    Outils.OuvrirURL(Application.StartupPath)
  End Sub

  Private Sub OuvrirLeDossierDeLutilisateurToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OuvrirLeDossierDeLutilisateurToolStripMenuItem.Click
    Outils.OuvrirURL(Params.iUtilisateur.DossierUtilisateur)
  End Sub

  Private Sub ExplorateurToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExplorateurToolStripMenuItem.Click
    Outils.OuvrirExplorer()
  End Sub

  Private Sub CalculerUneDateEnFonctionDuNDeVersionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CalculerUneDateEnFonctionDuNDeVersionToolStripMenuItem.Click
    ' The default answer is the current executable version. Only the last two dot-separated parts
    ' are used: for 1.2345.6789, Vmin is 2345 and Vmaj is 6789. Cancel returns an empty string,
    ' which splits into one part and is refused.
    Dim Res As String = InputBox("N° de version [xxxx.xxxxx]", "Calcul d'une date en fonction du N° de version", Outils.GetApplicationVersion(Params.iSysteme.ExecutableAg, True, True, False))
    Dim tbl As String() = Split(Res, ".")
    If tbl.Length < 2 Then
      MsgBox("N° de version invalide.")
      Exit Sub
    End If
    Dim Vmin As Integer
    Dim Vmaj As Integer
    ' Both parts must be whole numbers; otherwise the same message is shown.
    If Not Integer.TryParse(tbl(tbl.Length - 2), Vmin) OrElse Not Integer.TryParse(tbl(tbl.Length - 1), Vmaj) Then
      MsgBox("N° de version invalide.")
      Exit Sub
    End If
    MsgBox("Date de la version [" & Vmin & "." & Vmaj & "] : " & Outils.GetDateFromVersion(Vmin, Vmaj, True), , "Calcul d'une date en fonction du N° de version")
  End Sub


  Private Sub FenetreDeTest_Click(sender As Object, e As EventArgs) Handles FenêtreDeTestToolStripMenuItem.Click
    ' The test form opens as a normal-size MDI child.
    Dim f As New Test
    AddHandler f.FormClosed, AddressOf AllFormClosed
    f.MdiParent = Me
    f.WindowState = FormWindowState.Normal
    f.Show()
  End Sub

  Private Sub MenuTestF11_Click(sender As Object, e As EventArgs) Handles EnCoursToolStripMenuItem.Click
    Try
      Dim frm As New Formpourlestests
      AddHandler frm.FormClosed, AddressOf AllFormClosed
      frm.MdiParent = Me
      frm.Show()
    Catch ex As Exception
      Outils.AfficherException(ex)
    End Try
  End Sub

  Private Sub SaisieDesFichesVéhiculesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaisieDesFichesVéhiculesToolStripMenuItem.Click
    Try
      ' When VerifierLimite returns True, the vehicle screen is not opened; Err00082 is the
      ' message key passed for that case.
      If Protection.VerifierLimite(Protection.eTypeLimite.Emprunts, "Err00082") Then Exit Sub
      ' The table menu and the entry menu open the same form, told apart by eMODE.
      Dim frm As New Frmsaisievehicules(Frmsaisievehicules.eMODE.DepuisMenutable)
      AddHandler frm.FormClosed, AddressOf AllFormClosed
      frm.MdiParent = Me
      frm.Show()
    Catch ex As Exception
      Outils.AfficherException(ex)
    End Try
  End Sub
  Private Sub RééditionDuneRemiseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RééditionDuneRemiseToolStripMenuItem.Click
    Try
      Dim frm As New Frmreeditionbordereau(Frmreeditionbordereau.eMODE.Depuismenusaisie)
      AddHandler frm.FormClosed, AddressOf AllFormClosed
      frm.MdiParent = Me
      frm.Show()
    Catch ex As Exception
      Outils.AfficherException(ex)
    End Try
  End Sub

  Private Sub RemboursementsEmpruntsToolStripMenuItem_Click(sender As Object, e As EventArgs)
  End Sub

  Private Sub VéhiculesEtFraisKilométriquesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VéhiculesEtFraisKilométriquesToolStripMenuItem.Click
    Try
      Dim frm As New Frmsaisievehicules(Frmsaisievehicules.eMODE.Depuismenusaisie)
      AddHandler frm.FormClosed, AddressOf AllFormClosed
      frm.MdiParent = Me
      frm.Show()
    Catch ex As Exception
      Outils.AfficherException(ex)
    End Try
  End Sub

  Private Sub FraisDeRepasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FraisDeRepasToolStripMenuItem.Click
    Try
      Dim frm As New Frmsaisiefraisrepas
      AddHandler frm.FormClosed, AddressOf AllFormClosed
      frm.MdiParent = Me
      frm.Show()
    Catch ex As Exception
      Outils.AfficherException(ex)
    End Try
  End Sub

  Private Sub RemboursementEmpruntsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RemboursementEmpruntsToolStripMenuItem.Click
    Try
      ' Opened from the entry menu in modification mode.
      Dim frm As New Frmsaisieemprunts(Frmsaisieemprunts.eMODE.Depuismenusaisie, Frmsaisieemprunts.eMODESAISIE.Modification)
      AddHandler frm.FormClosed, AddressOf AllFormClosed
      frm.MdiParent = Me
      frm.Show()
    Catch ex As Exception
      Outils.AfficherException(ex)
    End Try
  End Sub

  Private Sub EditionDesTierspayantTraitésToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles EditionDesTierspayantTraitésToolStripMenuItem1.Click
    ' Duplicate menu entries reuse the handlers of their main entries.
    Me.EditionDesTierspayantTraitésToolStripMenuItem_Click(sender, e)
  End Sub

  Private Sub JournalDactivitéMédicaleToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles JournalDactivitéMédicaleToolStripMenuItem1.Click
    ConsultationToolStripMenuItem_Click(sender, e)
  End Sub

  Private Sub DépensesComptabiliséesToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles DépensesComptabiliséesToolStripMenuItem1.Click
    DépensesComptabiliséesToolStripMenuItem_Click(sender, e)
  End Sub

  Private Sub AutresrecettesComptabiliséesToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AutresrecettesComptabiliséesToolStripMenuItem1.Click
    AutresrecettesComptabiliséesToolStripMenuItem_Click(sender, e)
  End Sub

  Private Sub ExportationDesÉcrituresComptablesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportationDesÉcrituresComptablesToolStripMenuItem.Click
    Dim dossierUtilisateur As String = Params.iUtilisateur.DossierUtilisateur
    Dim nbchars As Integer  'nombre de caractere lu dans le .ini 
    Dim RENAffec As String = ""  'texte renvoye par la fonction API
    Dim texterecupere As String = ""  'texte renvoye par la fonction API
    Dim rep As String

    ' The export refuses to run while the current exercise has any unvalidated entry.
    If Not OutilsCompta.VerifierToutesValidees() Then
      OutilsEcran.MessageErreur("MsgAttention", "Exportation impossible tant qu'il existe des écritures non validées pour l'exercice en cours")
      Exit Sub
    End If
    ' A trailing backslash is added so file names can be appended directly below.
    If Microsoft.VisualBasic.Right(dossierUtilisateur, 1) <> "\" Then dossierUtilisateur = dossierUtilisateur & "\"

    'lecture du numero de siret
    texterecupere = New String(Chr(32), 255)
    ' The 255-space buffer receives the value and nbchars its length. A SIRET of at least 9
    ' characters supplies its first 9 as the default SIREN, so a 14-character SIRET yields its
    ' leading 9 characters.
    nbchars = Outils.GetPrivateProfileString("general", "siret", "", texterecupere, 255, dossierUtilisateur & "2035.ini")
    If nbchars >= 9 Then
      RENAffec = Microsoft.VisualBasic.Mid(Microsoft.VisualBasic.Left(texterecupere, nbchars), 1, 9)
    End If

    'lecture du numero de siren
    texterecupere = New String(Chr(32), 255)
    ' A stored SIREN takes precedence; the SIRET prefix is used only when the siren key is absent.
    nbchars = Outils.GetPrivateProfileString("general", "siren", RENAffec, texterecupere, 255, dossierUtilisateur & "2035.ini")
    System.Windows.Forms.Application.DoEvents()
    rep = ""
    ' Only the nbchars characters read are kept, which drops the buffer padding.
    rep = Mid(texterecupere, 1, nbchars)  ' Remove the spaces.
    rep = InputBox("Exportation des ecritures de l'année " & Params.iUtilisateur.ExerciceEC &
      vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf &
      "Confirmez votre n° SIREN sur 9 caracteres", "Exportation des ecritures", rep)
    ' An empty answer, which is also what Cancel returns, stops the export. Otherwise the answer
    ' is written back to the ini file as the next default.
    If rep <> "" Then
      nbchars = Outils.WritePrivateProfileString("general", "siren", rep, dossierUtilisateur & "2035.ini")
    Else
      Exit Sub
    End If

    ' The file goes into the user folder, named SIREN + "FEC" + exercise + "1231.txt", with
    ' tab-separated fields. For exercise N, the name ends in FEC N1231.txt.
    Valreren.Kernel.OutilsSauvegardeEtExport.ExporterDonneespourcontrolefiscal(Me, dossierUtilisateur & rep & "FEC" & Params.iUtilisateur.ExerciceEC & "1231.txt", CStr(Params.iUtilisateur.ExerciceEC), vbTab)

  End Sub

  ''' <summary>
  ''' Any failure to open the browser is ignored, as for the other site link.
  ''' </summary>
  Private Sub AccèsAuSiteInternetOutilDeContrôleDGFiPToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AccèsAuSiteInternetOutilDeContrôleDGFiPToolStripMenuItem.Click
    Try
      'lancement du browser
      Outils.OuvrirURL(Params.iSysteme.SiteWebDGFIP)
    Catch ex As Exception

    End Try

  End Sub

End Class
