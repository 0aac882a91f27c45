' Drives the main window's menu bar and toolbar, and opens the working screens from the menu
' items. PositionnerMenusEtOutils turns menus and toolbar buttons on or off from the number of
' open MDI child screens, archive mode, the user number and the count of archived exercises. Most
' click handlers run the shared checks first: a Protection.VerifierLimite test that aborts when it
' returns True, and/or SaisieMdpPersonnel, which reports its outcome only through
' Params.iUtilisateur.MdpPersoOK. Each opened screen has its FormClosed event routed to
' AllFormClosed. That handler recomputes the menus after the screen has left MdiChildren and can
' reopen the last clicked menu. The last clicked menu is recorded only if
' PositionnerEvenementsMenus has hooked every menu item beforehand.
Imports Valreren.Kernel

Partial Public Class frmMain
  Inherits System.Windows.Forms.Form

  Public Sub PositionnerMenusEtOutils()

    ' Menus are enabled only when exactly one MDI child is open; with zero or several children the
    ' Else branch greys out the whole menu bar and toolbar. ActiverMenus(True) runs first because
    ' it resets every item, and the archive and user rules below then switch individual items back
    ' off.
    If MdiChildren.Length = 1 Then
      OutilsEcran.ActiverMenus(MenuStrip1, True)
      OutilsEcran.ActiverBarreOutils(ToolStrip1, True)
      ' The %ANNEE placeholder in both captions is replaced by the declaration year. After the
      ' first replacement the placeholder is gone, so later calls leave the captions unchanged.
      If Params.iSysteme.Version.ExerciceDeclaration2035 Then
        TéléchargementFormulaire2035DesRevenus2004ToolStripMenuItem.Text = TéléchargementFormulaire2035DesRevenus2004ToolStripMenuItem.Text.Replace("%ANNEE", Params.iSysteme.Version.ExerciceDeclaration2035)
        ImpressionDéclaration2035DesRevenus2004ToolStripMenuItem.Text = ImpressionDéclaration2035DesRevenus2004ToolStripMenuItem.Text.Replace("%ANNEE", Params.iSysteme.Version.ExerciceDeclaration2035)
      End If


      ' In archive mode every entry, validation, closing, table and data-transfer item is
      ' disabled. These items are not switched back on in the Else branch; they rely on
      ' ActiverMenus(True) above having re-enabled them on each call.
      If Params.iUtilisateur.ModeArchive = True Then

        'Menus globaux pour les exercices archives
        SaisieDesÉcrituresToolStripMenuItem.Enabled = False
        RemisesEnBanqueToolStripMenuItem.Enabled = False
        TierspayantEtPaiementsDifférésToolStripMenuItem.Enabled = False
        ValidationDuBrouillardToolStripMenuItem.Enabled = False
        PointageCaisseEtBanquesToolStripMenuItem.Enabled = False
        TéléchargementFormulaire2035DesRevenus2004ToolStripMenuItem.Enabled = False
        ImpressionDéclaration2035DesRevenus2004ToolStripMenuItem.Enabled = False
        AnalysesAnnuellesToolStripMenuItem.Enabled = False
        ClôtureAnnuelleToolStripMenuItem.Enabled = False
        ImmobilisationsToolStripMenuItem.Enabled = False
        StatistiquesToolStripMenuItem.Enabled = False
        TablesToolStripMenuItem.Enabled = False
        ChoixDeLutilisateurToolStripMenuItem.Enabled = False
        RegénérationDujeuDessaiToolStripMenuItem.Enabled = False
        SauvegardeDesDonnéesToolStripMenuItem.Enabled = False
        RestaurationDesDonnéesToolStripMenuItem.Enabled = False
        ImportationDesÉcrituresToolStripMenuItem.Enabled = False
        ExportationDesÉcrituresToolStripMenuItem.Enabled = False
        ImportationDesTablesToolStripMenuItem.Enabled = False
        If Params.iUtilisateur.ModeArchive = True Then
          ' Purge always removes ExercicesArchives(0), so it is greyed out when the archived
          ' exercise being viewed is that same first entry.
          If Params.iUtilisateur.ExerciceArchiveEC = Params.iUtilisateur.ExercicesArchives(0) Then
            PurgeDeLexerciceLePlusAncienToolStripMenuItem.Enabled = False
          End If
        End If


        'Barre d'outils
        OutilsEcran.ActiverBarreOutils(ToolStrip1, False)
        ToolStripButton8.Enabled = True '---enregistrer
        ToolStripButton9.Enabled = True '---imprimer
        ToolStripButton10.Enabled = True '---plus petit
        ToolStripButton14.Enabled = True '---plus grand
        ToolStripButton15.Enabled = True '---fermer
        ToolStripButton20.Enabled = True '---Fermer toutes les fenetres
        ToolStripButton21.Enabled = True '---aide

      Else

        ' User number 0 loses annual analyses and import from the older version. Every other user
        ' loses the test-set regeneration instead.
        If Params.iUtilisateur.Numero = 0 Then
          AnalysesAnnuellesToolStripMenuItem.Enabled = False
          ImporterUneComptabilitéDeVersionInférieureÀ6ToolStripMenuItem.Enabled = False
        Else
          RegénérationDujeuDessaiToolStripMenuItem.Enabled = False
        End If
        ' Choosing an archived exercise and purging both need at least one archived exercise; an
        ' empty list disables both.
        If Params.iUtilisateur.ExercicesArchives.Count > 0 Then
          ChoixDeLexerciceactifArchivéToolStripMenuItem.Enabled = True
          PurgeDeLexerciceLePlusAncienToolStripMenuItem.Enabled = True
        Else
          ChoixDeLexerciceactifArchivéToolStripMenuItem.Enabled = False
          PurgeDeLexerciceLePlusAncienToolStripMenuItem.Enabled = False
        End If

      End If

    Else
      ' Reached with no child screen open or with more than one open.
      OutilsEcran.ActiverMenus(MenuStrip1, False)
      OutilsEcran.ActiverBarreOutils(ToolStrip1, False)
    End If

  End Sub


#Region "Evènements de menus"

  Private Sub RegénérationDujeuDessaiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegénérationDujeuDessaiToolStripMenuItem.Click
    ' Regeneration runs for the current user name. Only on success are user parameters reloaded
    ' with (0, 0) and the screen refreshed; a failure leaves the display as it was.
    If uiMain.RegenererJeuEssai(Params.iUtilisateur.Nom) Then
      Params.ChargerParametresUtilisateur(0, 0)
      ActualiserEcran()
    End If
  End Sub


  Private Sub ChoixDeLexerciceactifArchivéToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChoixDeLexerciceactifArchivéToolStripMenuItem.Click
    Dim myDialogResult As DialogResult
    Try
      ' User parameters are saved before the exercise-change dialog, so the current settings are
      ' stored before another exercise can be activated.
      Params.SauverParametresUtilisateur(Me)
      Dim myF As New frmChangementExercice
      myDialogResult = myF.ShowDialog()
      ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here, after
      ' its result has been read.
      myF.Dispose()

      ' The screen is refreshed only when the dialog returns OK; Cancel or closing the dialog
      ' leaves everything untouched.
      If myDialogResult = DialogResult.OK Then
        ActualiserEcran()
      End If

    Catch ex As Exception
      Outils.AfficherException(ex, "", "")
    End Try
  End Sub


  Private Sub PurgeDeLexerciceLePlusAncienToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurgeDeLexerciceLePlusAncienToolStripMenuItem.Click
    ' The purge is gated by the personal password. The oldest archived exercise is index 0 of
    ' ExercicesArchives.
    SaisieMdpPersonnel(Ressources.LireChaine("MsgPurgeExercice1", False))
    If Params.iUtilisateur.MdpPersoOK = True Then
      ' After a successful purge the menus are recomputed, because the archive count may have
      ' dropped to zero, which then disables the choice and purge items.
      If uiMain.PurgerExercice(Params.iUtilisateur.ExercicesArchives(0)) Then PositionnerMenusEtOutils()
    End If
  End Sub


  Private Sub RéorganisationDesfichiersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RéorganisationDesfichiersToolStripMenuItem.Click
    Try
      Dim myF As New frmReorganisationFichiers
      myF.MdiParent = Me
      ' Every screen opened as an MDI child is wired to AllFormClosed, so closing it re-evaluates
      ' menus and toolbar and can reopen the last used menu.
      AddHandler myF.FormClosed, AddressOf AllFormClosed
      myF.Show()

    Catch ex As Exception
      Outils.AfficherException(ex, "", "")

    End Try
  End Sub


  Private Sub ActesMédicauxToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActesMédicauxToolStripMenuItem.Click
    ' A True result from the limit check ends the handler before any screen is created.
    If Protection.VerifierLimite(Protection.eTypeLimite.Six, "Err00082") = True Then Exit Sub
    Try
      Dim myF As New frmBrouillardActes(OutilsCompta.eEcritures.Brouillard)
      myF.MdiParent = Me
      AddHandler myF.FormClosed, AddressOf AllFormClosed
      myF.Show()

    Catch ex As Exception
      Outils.AfficherException(ex, "", "")

    End Try
  End Sub

  ''' <summary>
  ''' Asks for the personal password when one is set and reports the outcome only through
  ''' Params.iUtilisateur.MdpPersoOK. Callers must read that flag immediately after calling.
  ''' </summary>
  Private Sub SaisieMdpPersonnel(Optional ByVal titre As String = "")
    'Protections (on sort si assignation du mot de passe est abandonnée)
    Params.iUtilisateur.MdpPersoOK = False
    ' The flag is forced to False first, so a cancelled dialog, or one that throws, leaves it
    ' False unless the dialog itself sets it. An empty personal password skips the dialog and sets
    ' the flag to True directly.
    If Params.iUtilisateur.MdpPerso <> "" Then
      Dim myF As New frmMotDePasse(frmMotDePasse.MODE.ModePersonnel, titre)
      Try
        myF.ShowDialog()
      Catch ex As Exception
        Outils.AfficherException(ex, "", "")
      Finally
        ' Finally disposes the dialog even when ShowDialog throws, after the error has been
        ' displayed.
        myF.Dispose()
      End Try
    Else
      Params.iUtilisateur.MdpPersoOK = True
    End If

  End Sub

  Private Sub FichierDesPatientsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FichierDesPatientsToolStripMenuItem.Click
    If Protection.VerifierLimite(Protection.eTypeLimite.Six, "Err00082") = True Then Exit Sub
    SaisieMdpPersonnel(Ressources.LireChaine("TitreFichierPatients", False))
    If Params.iUtilisateur.MdpPersoOK = True Then
      ' The patient list is shown modally rather than as an MDI child. Its FormClosed event still
      ' triggers AllFormClosed, and it is disposed right after ShowDialog returns.
      Dim myF As New frmListePatients(450, "", frmListePatients.eMode.FichierPatients)
      AddHandler myF.FormClosed, AddressOf AllFormClosed
      myF.ShowDialog()
      myF.Dispose()
    End If

  End Sub

  ''' <summary>
  ''' The nomenclature-account draft journal opens without a limit check or password prompt.
  ''' </summary>
  Private Sub ParCompteDenomenclatureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParCompteDenomenclatureToolStripMenuItem.Click
    'ecran des brouillard des Charges et des produits
    Dim myF As New frmJournalEcrituresParComptesNomenclature(frmJournalEcrituresParComptesNomenclature.eMode.Brouillard)
    AddHandler myF.FormClosed, AddressOf AllFormClosed
    myF.MdiParent = Me
    myF.Show()

  End Sub

  Private Sub LivresDeCaisseEtBanquesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LivresDeCaisseEtBanquesToolStripMenuItem.Click

    ' The password dialog's title comes from the resource key passed here; the same pattern recurs
    ' in the handlers below with other keys.
    SaisieMdpPersonnel(Ressources.LireChaine("Titre00002", False))

    If Params.iUtilisateur.MdpPersoOK = True Then
      Dim myF As New frmJournalEcrituresParComptesTresorerie(frmJournalEcrituresParComptesTresorerie.eMode.LivresCaissesBanques)
      AddHandler myF.FormClosed, AddressOf AllFormClosed
      myF.MdiParent = Me
      myF.Show()
    End If
  End Sub

  Private Sub DépensesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DépensesToolStripMenuItem.Click
    If Protection.VerifierLimite(Protection.eTypeLimite.Six, "Err00082") = True Then Exit Sub

    Try
      Dim myF As New frmBrouillardDepenses(OutilsCompta.eEcritures.Brouillard)
      myF.MdiParent = Me
      AddHandler myF.FormClosed, AddressOf AllFormClosed
      myF.Show()


    Catch ex As Exception
      Outils.AfficherException(ex, "", "")
    End Try
  End Sub

  ''' <summary>
  ''' Records the menu item that was last clicked, in m_DernierMenu, so it can be reopened after a
  ''' screen closes.
  ''' </summary>
  Public Sub SauverDernierMenu(ByVal menu As ToolStripMenuItem)
    m_DernierMenu = menu
  End Sub
  ''' <summary>
  ''' Does nothing unless LeFaire is True and a menu has been recorded. Otherwise the chain of
  ''' drop-downs leading to the recorded item is opened and the item is selected.
  ''' </summary>
  Private Sub RestaurerDernierMenu(ByVal LeFaire As Boolean)
    If LeFaire = True _
    Then
      If Not IsNothing(m_DernierMenu) Then
        RestaurerParentDernierMenu(m_DernierMenu)
        m_DernierMenu.Select()
      End If

    End If

  End Sub
  ''' <summary>
  ''' Recurses up through OwnerItem before calling ShowDropDown, so drop-downs open from the
  ''' outermost menu inward. For an item two levels deep, the top menu opens first, then its
  ''' submenu, then the item itself. Recursion stops at a top-level item, whose OwnerItem is
  ''' Nothing.
  ''' </summary>
  Private Sub RestaurerParentDernierMenu(ByVal mnu As ToolStripMenuItem)
    If Not IsNothing(mnu) Then
      'First, we must determine if it is in another Dropdown list:
      If Not IsNothing(mnu.OwnerItem) Then
        RestaurerParentDernierMenu(mnu.OwnerItem)
      End If
      'Busy opening the actual dropbox:
      mnu.ShowDropDown()
    End If
  End Sub

  ''' <summary>
  ''' Hooked to every menu item's Click event; sender is the clicked ToolStripMenuItem and is stored
  ''' as the last menu.
  ''' </summary>
  Private Sub AllMenuStrip_ItemClicked(ByVal sender As Object, ByVal e As EventArgs)
    SauverDernierMenu(sender)
  End Sub
  ''' <summary>
  ''' Must run before last-menu restoring can work, since it attaches the Click and MouseLeave
  ''' handlers to each top-level item and, through recursion, to every nested item.
  ''' </summary>
  Private Sub PositionnerEvenementsMenus()
    For Each menuItem As ToolStripMenuItem In MenuStrip1.Items
      AddHandler menuItem.Click, AddressOf AllMenuStrip_ItemClicked
      AddHandler menuItem.MouseLeave, AddressOf AllMenuItem_MouseLeave

      ' DropDownItems.Count is used as a Boolean here: any non-zero count means the item has
      ' children to walk.
      If menuItem.DropDownItems.Count Then    'has subitems
        PositionnerEvenementsSousMenus(menuItem)
      End If

    Next
  End Sub

  ''' <summary>
  ''' The TypeOf test skips drop-down entries that are not ToolStripMenuItem, such as separators.
  ''' Each real item gets the same two handlers and is recursed into when it has children.
  ''' </summary>
  Public Sub PositionnerEvenementsSousMenus(ByVal mnu As ToolStripMenuItem)
    For Each submenuItem As Object In mnu.DropDownItems
      If TypeOf submenuItem Is ToolStripMenuItem Then
        With CType(submenuItem, ToolStripMenuItem)
          AddHandler .Click, AddressOf AllMenuStrip_ItemClicked
          AddHandler .MouseLeave, AddressOf AllMenuItem_MouseLeave

          If .DropDownItems.Count Then    'has subitems
            PositionnerEvenementsSousMenus(CType(submenuItem, ToolStripMenuItem))
          End If
        End With
      End If
    Next
  End Sub

  ''' <summary>
  ''' Shared FormClosed handler for every screen opened from the menus.
  ''' </summary>
  Private Sub AllFormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
    ' once the closed screen has left MdiChildren
    BeginInvoke(New MethodInvoker(AddressOf PositionnerMenusEtOutils))
    ' Runs immediately, so the last menu is reopened before the deferred menu recomputation
    ' executes.
    RepositionnerSurMenu()
  End Sub

  Private Sub RepositionnerSurMenu()
    ' m_PasDeReaffichageDuMenu suppresses reopening for a single close only. It is reset to False
    ' on every call, whether or not reopening happened. Params.iEcran.ReafficherMenus decides
    ' whether reopening is wanted at all.
    If m_PasDeReaffichageDuMenu = False Then
      RestaurerDernierMenu(Params.iEcran.ReafficherMenus)
    End If
    m_PasDeReaffichageDuMenu = False
  End Sub

  Private Sub AllMenuItem_MouseLeave(ByVal sender As Object, ByVal e As EventArgs)
    ' Clears the first status-bar panel when the pointer leaves any hooked menu item.
    StatusBar1.Panels(0).Text = ""
  End Sub

  Private Sub AutresrecettesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutresrecettesToolStripMenuItem.Click
    ' The unvalidated screens (actes, dépenses, autres recettes) go through the limit check only;
    ' their validated counterparts below ask for the personal password instead.
    If Protection.VerifierLimite(Protection.eTypeLimite.Six, "Err00082") = True Then Exit Sub
    Try
      Dim myF As New frmBrouillardRecettes(OutilsCompta.eEcritures.Brouillard)
      myF.MdiParent = Me
      AddHandler myF.FormClosed, AddressOf AllFormClosed
      myF.Show()

    Catch ex As Exception
      Outils.AfficherException(ex, "", "")
    End Try
  End Sub

  Private Sub ParcompteDeTrésorerieToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParcompteDeTrésorerieToolStripMenuItem.Click
    'ecran des brouillard de trésorerie
    Dim myF As New frmJournalEcrituresParComptesTresorerie(frmJournalEcrituresParComptesTresorerie.eMode.Brouillard)
    AddHandler myF.FormClosed, AddressOf AllFormClosed
    myF.MdiParent = Me
    myF.Show()
  End Sub

  Private Sub ActesMédicauxComptabilisésToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActesMédicauxComptabilisésToolStripMenuItem.Click
    Try
      SaisieMdpPersonnel(Ressources.LireChaine("Titre00019", False))
      If Params.iUtilisateur.MdpPersoOK = True Then
        ' EcrituresValidees opens the same screen class as the draft entry, but on validated
        ' entries.
        Dim myF As New frmBrouillardActes(OutilsCompta.eEcritures.EcrituresValidees)
        myF.MdiParent = Me
        AddHandler myF.FormClosed, AddressOf AllFormClosed
        myF.Show()
      End If

    Catch ex As Exception
      Outils.AfficherException(ex, "", "")
    End Try

  End Sub

  Private Sub DépensesComptabiliséesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DépensesComptabiliséesToolStripMenuItem.Click

    Try
      SaisieMdpPersonnel(Ressources.LireChaine("Titre00020", False))
      If Params.iUtilisateur.MdpPersoOK = True Then
        Dim myF As New frmBrouillardDepenses(OutilsCompta.eEcritures.EcrituresValidees)
        myF.MdiParent = Me
        AddHandler myF.FormClosed, AddressOf AllFormClosed
        myF.Show()
      End If


    Catch ex As Exception
      Outils.AfficherException(ex, "", "")
    End Try
  End Sub

  Private Sub AutresrecettesComptabiliséesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutresrecettesComptabiliséesToolStripMenuItem.Click

    Try
      SaisieMdpPersonnel(Ressources.LireChaine("Titre00021", False))
      If Params.iUtilisateur.MdpPersoOK = True Then
        Dim myF As New frmBrouillardRecettes(OutilsCompta.eEcritures.EcrituresValidees)
        myF.MdiParent = Me
        AddHandler myF.FormClosed, AddressOf AllFormClosed
        myF.Show()
      End If

    Catch ex As Exception
      Outils.AfficherException(ex, "", "")
    End Try
  End Sub

  Private Sub VirementsinternesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VirementsinternesToolStripMenuItem.Click
    ' Internal transfers and cash deposits share frmVirementsInternes and differ only by the eMode
    ' value passed in.
    If Protection.VerifierLimite(Protection.eTypeLimite.Six, "Err00082") = True Then Exit Sub
    Try
      Dim myF As New frmVirementsInternes(frmVirementsInternes.eMode.VirementsInternes)
      myF.MdiParent = Me
      AddHandler myF.FormClosed, AddressOf AllFormClosed
      myF.Show()

    Catch ex As Exception
      Outils.AfficherException(ex, "", "")
    End Try
  End Sub

  Private Sub TransfertsDeCompteÀCompteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransfertsDeCompteÀCompteToolStripMenuItem.Click
    If Protection.VerifierLimite(Protection.eTypeLimite.Six, "Err00082") = True Then Exit Sub
    Try
      Dim myF As New frmTransfertCaC
      myF.MdiParent = Me
      AddHandler myF.FormClosed, AddressOf AllFormClosed
      myF.Show()

    Catch ex As Exception
      Outils.AfficherException(ex, "", "")
    End Try
  End Sub

  Private Sub InterrogationParcompteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InterrogationParcompteToolStripMenuItem.Click
    'interrogation des comptes et tiers en mode brouillard
    If Protection.VerifierLimite(Protection.eTypeLimite.Six, "Err00082") = True Then Exit Sub
    Dim myF As Form = New frmInterrogationCompteRubrique(OutilsCompta.eEcritures.Brouillard)
    myF.MdiParent = Me
    AddHandler myF.FormClosed, AddressOf AllFormClosed
    myF.Show()
  End Sub

  Private Sub RechercheDécrituresToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RechercheDécrituresToolStripMenuItem.Click
    'recherche d'écritures en mode brouillard
    If Protection.VerifierLimite(Protection.eTypeLimite.Six, "Err00082") = True Then Exit Sub
    Dim myF As Form = New frmRechercheEcritures(OutilsCompta.eEcritures.Brouillard)
    myF.MdiParent = Me
    AddHandler myF.FormClosed, AddressOf AllFormClosed
    myF.Show()
  End Sub

  Private Sub ChèquesEtCartesBancairesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChèquesEtCartesBancairesToolStripMenuItem.Click
    If Protection.VerifierLimite(Protection.eTypeLimite.Six, "Err00082") = True Then Exit Sub
    Dim myF As New frmRemiseEnBanque
    myF.MdiParent = Me
    AddHandler myF.FormClosed, AddressOf AllFormClosed
    myF.Show()
  End Sub

  Private Sub EspècesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EspècesToolStripMenuItem.Click
    If Protection.VerifierLimite(Protection.eTypeLimite.Six, "Err00082") = True Then Exit Sub
    Try
      Dim myF As New frmVirementsInternes(frmVirementsInternes.eMode.DepotsEspeces)
      myF.MdiParent = Me
      AddHandler myF.FormClosed, AddressOf AllFormClosed
      myF.Show()

    Catch ex As Exception
      Outils.AfficherException(ex, "", "")
    End Try
  End Sub

  Private Sub SuiviEttraitementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuiviEttraitementToolStripMenuItem.Click
    If Protection.VerifierLimite(Protection.eTypeLimite.Six, "Err00082") = True Then Exit Sub
    Dim myF As New frmTraitementTP
    myF.MdiParent = Me
    AddHandler myF.FormClosed, AddressOf AllFormClosed
    myF.Show()
  End Sub

  Private Sub SuiviEtTraitementNOEMIEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuiviEtTraitementNOEMIEToolStripMenuItem.Click
    If Protection.VerifierLimite(Protection.eTypeLimite.Six, "Err00082") = True Then Exit Sub
    Dim myF As New frmTraitementNoemie
    myF.MdiParent = Me
    AddHandler myF.FormClosed, AddressOf AllFormClosed
    myF.Show()
  End Sub

  Private Sub EditionDesTierspayantDusToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditionDesTierspayantDusToolStripMenuItem.Click
    Try
      ' Both "Edition des tiers-payants dus" menu items open frmEditionTP in the same Dus mode.
      Dim myF As New frmEditionTP(frmEditionTP.eMode.Dus)
      AddHandler myF.FormClosed, AddressOf AllFormClosed
      myF.MdiParent = Me

      myF.Show()
    Catch ex As Exception
      Outils.AfficherException(ex, "", "")
    End Try
  End Sub

  Private Sub EditionDesTierspayantDusToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditionDesTierspayantDusToolStripMenuItem1.Click
    Try
      Dim myF As New frmEditionTP(frmEditionTP.eMode.Dus)
      AddHandler myF.FormClosed, AddressOf AllFormClosed
      myF.MdiParent = Me

      myF.Show()
    Catch ex As Exception
      Outils.AfficherException(ex, "", "")
    End Try
  End Sub

  Private Sub ValidationDuBrouillardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValidationDuBrouillardToolStripMenuItem.Click
    ' Counts the rows in agfbro; a DBNull result becomes 0. With zero rows an error message is
    ' shown and no validation screen opens.
    If OutilsConv.DBnullDonneZero(OutilsBD.LireElement("select count(*) from agfbro", Params.iUtilisateur.Base, Nothing)) = 0 Then
      OutilsEcran.MessageErreur("MsgAttention", "Err00040", "", "", Nothing, Nothing)
    Else
      Dim myF As Form = New frmValidationEcritures
      myF.MdiParent = Me
      AddHandler myF.FormClosed, AddressOf AllFormClosed
      myF.Show()
    End If
  End Sub

  Private Sub PointageCaisseEtBanquesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PointageCaisseEtBanquesToolStripMenuItem.Click
    ' menu de pointage des comptes de tresoreries
    SaisieMdpPersonnel(Ressources.LireChaine("Titre00078", False))
    If Params.iUtilisateur.MdpPersoOK = True Then
      If Protection.VerifierLimite(Protection.eTypeLimite.Six, "Err00082") = True Then Exit Sub
      Dim myF As New frmPointage(OutilsCompta.eEcritures.Brouillard)
      myF.MdiParent = Me
      AddHandler myF.FormClosed, AddressOf AllFormClosed
      myF.Show()

    End If
  End Sub

  Private Sub InterrogationParcompteToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InterrogationParcompteToolStripMenuItem1.Click
    'interrogation de compte en mode comptabilisé
    SaisieMdpPersonnel(Ressources.LireChaine("Titre00070", False))
    If Params.iUtilisateur.MdpPersoOK = True Then
      ' Toutes covers all entries, whereas the Brouillard variant of this screen opened earlier is
      ' limited to draft entries.
      Dim myF As Form = New frmInterrogationCompteRubrique(OutilsCompta.eEcritures.Toutes)
      myF.MdiParent = Me
      AddHandler myF.FormClosed, AddressOf AllFormClosed
      myF.Show()

    End If
  End Sub

  Private Sub RechercheDécrituresToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RechercheDécrituresToolStripMenuItem1.Click
    'recherche d'écritures en mode comptabilisé
    SaisieMdpPersonnel(Ressources.LireChaine("Titre00066", False))
    If Params.iUtilisateur.MdpPersoOK = True Then
      Dim myF As Form = New frmRechercheEcritures(OutilsCompta.eEcritures.Toutes)
      myF.MdiParent = Me
      AddHandler myF.FormClosed, AddressOf AllFormClosed
      myF.Show()
    End If
  End Sub

  Private Sub JournalDeTrésoreriedépensesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JournalDeTrésoreriedépensesToolStripMenuItem.Click
    'journal de trésorerie en sortie
    SaisieMdpPersonnel(Ressources.LireChaine("Titre00098", False))

    If Params.iUtilisateur.MdpPersoOK = True Then
      Dim myF As Form = New frmJournalTresorerie(frmJournalTresorerie.eMode.Depenses)
      myF.MdiParent = Me
      AddHandler myF.FormClosed, AddressOf AllFormClosed
      myF.Show()

    End If
  End Sub

  Private Sub JournalDeTrésorerierecettesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JournalDeTrésorerierecettesToolStripMenuItem.Click
    SaisieMdpPersonnel(Ressources.LireChaine("Titre00099", False))

    If Params.iUtilisateur.MdpPersoOK = True Then
      Dim myF As Form = New frmJournalTresorerie(frmJournalTresorerie.eMode.Recettes)
      myF.MdiParent = Me
      AddHandler myF.FormClosed, AddressOf AllFormClosed
      myF.Show()

    End If


  End Sub

  Private Sub GrandLivreDesComptesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrandLivreDesComptesToolStripMenuItem.Click
    'Grand Livre de tous les comptes par code
    SaisieMdpPersonnel(Ressources.LireChaine("Titre00090", False))
    If Params.iUtilisateur.MdpPersoOK = True Then
      Dim myF As New frmJournalEcrituresParComptesNomenclature(frmJournalEcrituresParComptesNomenclature.eMode.GrandLivreComptes)
      AddHandler myF.FormClosed, AddressOf AllFormClosed
      myF.MdiParent = Me
      myF.Show()
    End If
  End Sub

  Private Sub GrandLivreDesComptesparRubrique2035ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrandLivreDesComptesparRubrique2035ToolStripMenuItem.Click
    'Grand livre de toutes les rubriques
    SaisieMdpPersonnel(Ressources.LireChaine("Titre00094", False))
    If Params.iUtilisateur.MdpPersoOK = True Then
      Dim myF As New frmJournalEcrituresParRubriques(frmJournalEcrituresParRubriques.eMode.GrandLivreComptes)
      AddHandler myF.FormClosed, AddressOf AllFormClosed
      myF.MdiParent = Me
      myF.Show()
    End If
  End Sub

  Private Sub ImpressionDubrouillonDeLaDéclaration2035ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpressionDubrouillonDeLaDéclaration2035ToolStripMenuItem.Click
    ' The password gate and the early exit on failure share one line. Only then is the
    ' confirmation dialog shown.
    SaisieMdpPersonnel(Ressources.LireChaine("Titre00102", False)) : If Params.iUtilisateur.MdpPersoOK = False Then Exit Sub

    Dim msgLocale As String = Ressources.LireChaine("Lib00103", False)
    Dim d As New frmContinuerQuitter(frmContinuerQuitter.eMode.ContinuerOuQuitter, 480, 200, Ressources.LireChaine("Titre00102", False), msgLocale, Ressources.LireChaine("Aide00015", False))

    Dim resultat As DialogResult = d.ShowDialog()
    ' The dialog result is stored before Dispose so it can be tested after the form is released.
    d.Dispose()
    If resultat = DialogResult.OK Then
      ' The limit check runs only after the user confirms with OK, so a Cancel never triggers it.
      If Protection.VerifierLimite(Protection.eTypeLimite.Six, "Err00082") = True Then Exit Sub
      Dim myF As New frmBrouillon2035
      AddHandler myF.FormClosed, AddressOf AllFormClosed
      myF.MdiParent = Me
      myF.Show()
    End If
  End Sub
#End Region

End Class
