' Drives the main form's user handling and its menu commands. ChoisirUtilisateur is a loop keyed
' on a step number: it counts the rows in agfuser, then moves through demo, creation,
' confirmation, selection and database-preparation dialogs until a step sets the number to 0.
' ChargerUtilisateur loads the chosen user's parameters into the shared Params.iUtilisateur,
' iEcran and iCompta objects, restores the earlier values if loading or the general password
' fails, and rebuilds the user's custom tools in the Outils menu from agfout. The remaining
' handlers open MDI child forms wired to AllFormClosed, sometimes behind a personal-password
' check, or pass a toolbar item's caption to ExecuterBarreOutils.
Imports Valreren.Kernel
Imports OleDb
Imports System.Runtime.InteropServices
Imports System.IO
Imports Valreren.Kernel.OutilsUtilisateur


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Utilisateurs"


    ''' <summary>
    ''' Each pass shows at most one dialog, and its result picks the next step: 1 sets the context,
    ''' 10 is the demo screen, 20 asks for the new user, 25 asks whether to keep existing data, 30
    ''' confirms and creates the user, 40 chooses a user, 50 prepares and loads that user's
    ''' database, 60 shows the LSV screen and 70 applies the correctifs. Step 0 ends the loop, and
    ''' an unknown step throws.
    ''' </summary>
    Private Sub ChoisirUtilisateur(AppelDepuisMenu As Boolean)
        Dim NombreUtilisateurActif As Integer = 0   'correspond aux nombres d'utilisateurs actifs
        Dim UtilisateurDemo As Boolean
        Dim NumeroUtilisateurCourant As Integer
        Dim BaseUtilisateurSlcExistante As Boolean
        Dim DonneesReelles As Boolean
        Dim NumeroUtilisateurCree As Integer = -1
        ' The loop runs while this value is above 0. A dialog result that no branch handles leaves
        ' it unchanged, so the same screen opens again on the next pass.
        Dim EtapeSuivante As Integer = 1
        Dim Frm As Form = Nothing
        Dim Res As DialogResult = DialogResult.Ignore
        Dim RCreer As Boolean 'si on vient de créer un utilisateur
        Dim NomUtilisateurCreer, CodeSecretCreer As String
        NomUtilisateurCreer = ""
        CodeSecretCreer = ""

        ' Frm is reset on each pass so that a later step never reads properties from a dialog left
        ' over from an earlier step.
        Do
            Frm = Nothing
            Select Case EtapeSuivante
                Case 1
                    '----------------------------------
                    'Evaluer combien d'utilisateurs ont été créés
                    'Selon le cas pointer automatiquement sur la seule base utilisateur dispo
                    '----------------------------------

                    'on regarde combien il y a d'utilisateurs créés
                    Dim da As New OleDb.OleDbDataAdapter("select * from agfuser", Valreren.Kernel.Params.iSysteme.Base)
                    Dim dtuser As New Data.DataTable
                    da.Fill(dtuser)
                    NombreUtilisateurActif = dtuser.Rows.Count

                    'code pas utile mais s'il ne subsiste qu'un utilisateur ,  on le choisit selectionné automatiquement
                    UtilisateurDemo = (Valreren.Kernel.Params.iSysteme.Version.TypeVersion = Kernel.Protection.eVersion.Demo)
                    ' In the demo version the slot is always user 1. Otherwise it is the current
                    ' row count, so with 3 rows in agfuser the slot is 3. IIf evaluates both
                    ' branches and returns Object, which is converted to Integer here.
                    NumeroUtilisateurCourant = IIf(Valreren.Kernel.Params.iSysteme.Version.TypeVersion = Kernel.Protection.eVersion.Demo, 1, NombreUtilisateurActif)
                    ' This tells the creation screens whether the database file for that slot is
                    ' already on disk.
                    BaseUtilisateurSlcExistante = System.IO.File.Exists(OutilsUtilisateur.DeterminerCheminBaseUtilisateur(NumeroUtilisateurCourant))
                    RCreer = False
                    ' Only user 1 is checked for real data. Steps 25 and 30 use this flag to
                    ' decide whether to ask about keeping data.
                    DonneesReelles = Kernel.Protection.DeterminerSiDonneesReelles(1)
                    NumeroUtilisateurCree = -1

                    ' The demo screen comes first only when a demo version is starting up. A menu
                    ' call, or any non-demo version, goes straight to the user chooser. Both
                    ' operands of And are evaluated, which is harmless here because neither has
                    ' side effects.
                    EtapeSuivante = IIf(Valreren.Kernel.Params.iSysteme.Version.TypeVersion = Kernel.Protection.eVersion.Demo And Not AppelDepuisMenu, 10, 40)

                Case 10
                    '----------------------------------
                    'créer un utilisateur démo si n'existe pas
                    '----------------------------------

                    'Il n'existe pas encore d'utilisateur : on va le créer
                    Frm = New frmDemonstration(DonneesReelles)

                    '----------------------------------------------

                    Res = Frm.ShowDialog()
                    ' No leads to the chooser, Yes to user creation, and Abort ends the whole
                    ' process. Any other result keeps step 10.
                    If Res = DialogResult.No Then
                        EtapeSuivante = 40
                    ElseIf Res = DialogResult.Yes Then
                        EtapeSuivante = 20
                    ElseIf Res = DialogResult.Abort Then
                        EtapeSuivante = 0
                    End If
                Case 20
                    '----------------------------------
                    'Demander quel nouvel utilisateur il faut créer
                    '----------------------------------

                    Frm = New frmCreationUtilisateur(BaseUtilisateurSlcExistante, NumeroUtilisateurCourant, Not AppelDepuisMenu, NomUtilisateurCreer, CodeSecretCreer)
                    Res = Frm.ShowDialog(Me)
                    If Res = DialogResult.Yes Then
                        'Création OK
                        NomUtilisateurCreer = CType(Frm, frmCreationUtilisateur).Nom
                        CodeSecretCreer = CType(Frm, frmCreationUtilisateur).Code
                        EtapeSuivante = 25
                    ElseIf Res = DialogResult.No Or Res = DialogResult.Abort Then
                        ' Backing out returns to the demo screen in a demo version and to the
                        ' chooser otherwise.
                        EtapeSuivante = IIf(UtilisateurDemo, 10, 40)
                    End If

                Case 25
                    '----------------------------------
                    'Si la base existe, demander si on reprend ses données, auquel cas on écrase les données réelles de cette base par les données de la démo
                    '----------------------------------
                    If UtilisateurDemo And BaseUtilisateurSlcExistante And Not DonneesReelles Then
                        Frm = New frmCreationUtilisateurSuite(NumeroUtilisateurCourant)
                        Res = Frm.ShowDialog(Me)
                        If Res = DialogResult.Yes Then
                            'création demandée
                            RCreer = CType(Frm, frmCreationUtilisateurSuite).EffacerDonnees
                            EtapeSuivante = 30
                        ElseIf Res = DialogResult.No Then
                            'Revenir à l'écran précédent
                            EtapeSuivante = 20
                        ElseIf Res = DialogResult.Abort Then
                            EtapeSuivante = IIf(UtilisateurDemo, 10, 40)
                        End If
                    Else
                        'on n'a pas besoin de poser la question de reprise de données
                        'autrement dit on considèra qu'on ne reprend jamais les données pour un utilisateur démo
                        'Donc on efface les données
                        RCreer = False
                        EtapeSuivante = 30
                    End If


                Case 30
                    '----------------------------------
                    'Confirmer la création
                    '----------------------------------

                    Frm = New frmCreationUtilisateurFin(UtilisateurDemo Or BaseUtilisateurSlcExistante, NumeroUtilisateurCourant, NomUtilisateurCreer, CodeSecretCreer)
                    Res = Frm.ShowDialog(Me)
                    If Res = DialogResult.Yes Then
                        ' The user is registered before its data is touched, so the data steps
                        ' below act on a slot that is already recorded.
                        Kernel.Protection.CreerUtilisateur(NumeroUtilisateurCourant, NomUtilisateurCreer, CodeSecretCreer)
                        ' Only demo user 1 is wiped on request. Any other slot gets a database
                        ' file only if none exists, and that new file is immediately emptied so
                        ' the user starts blank.
                        If RCreer And UtilisateurDemo And NumeroUtilisateurCourant = 1 Then
                            EffacerDonnéesUtilisateur(1)
                        Else
                            'Vérifier que le fichier existe
                            If Not System.IO.File.Exists(Ressources.TraiterVariables(Valreren.Kernel.Params.iSysteme.CheminBaseUtilisateur, NumeroUtilisateurCourant)) Then
                                CreerBaseUtilisateur(NumeroUtilisateurCourant)
                                EffacerDonnéesUtilisateur(NumeroUtilisateurCourant)
                            End If
                        End If

                        ' After a creation the process restarts at step 1, which counts the users
                        ' again. The new user is not loaded directly: a demo version at startup
                        ' returns to the demo screen, and every other case goes to the chooser.
                        EtapeSuivante = 1
                    ElseIf Res = DialogResult.No Then
                        ' No goes back to whichever screen came before, using the same condition
                        ' that decided whether step 25 was shown.
                        If UtilisateurDemo And BaseUtilisateurSlcExistante And Not DonneesReelles Then
                            EtapeSuivante = 25
                        Else
                            EtapeSuivante = 20
                        End If
                    ElseIf Res = DialogResult.Abort Then
                        EtapeSuivante = IIf(UtilisateurDemo, 10, 40)
                    End If


                Case 40
                    '----------------------------------
                    'Choisir un utilisateur
                    '----------------------------------

                    NomUtilisateurCreer = ""
                    CodeSecretCreer = ""
                    Frm = New frmChoixUtilisateur(UtilisateurDemo)
                    Res = Frm.ShowDialog(Me)
                    If Res = DialogResult.Yes Then
                        ' The step moves to 50 only when the chosen number is accepted. If it is
                        ' refused, the step stays 40 and the chooser reopens.
                        If Kernel.Protection.VerifierUtilisateur(CType(Frm, frmChoixUtilisateur).NumeroUtilisateur) Then

                            NumeroUtilisateurCree = CType(Frm, frmChoixUtilisateur).NumeroUtilisateur
                            EtapeSuivante = 50

                        End If

                    ElseIf Res = DialogResult.No Then
                        EtapeSuivante = 20
                    ElseIf Res = DialogResult.Abort Then
                        EtapeSuivante = 0
                    End If

                Case 50
                    '----------------------------------
                    'inutile                     Redéfinir le seul utilisateur démo créé
                    'Vérifier que ce n'est pas corrompu
                    'Charger ses paramètres
                    '----------------------------------
                    '----------------------------------
                    'demander à redéfinir un utilisateur. Mais ici on ne réinitialise ni le plan comptable
                    '----------------------------------

                    'Créer la base pour l'utilisateur si elle n'existe pas encore
                    If Not System.IO.File.Exists(Ressources.TraiterVariables(Valreren.Kernel.Params.iSysteme.CheminBaseUtilisateur, NumeroUtilisateurCree)) Then
                        CreerBaseUtilisateur(NumeroUtilisateurCree)
                        EffacerDonnéesUtilisateur(NumeroUtilisateurCree)
                    End If

                    ' A read-only database file stops the whole process with an error message.
                    ' Exit Select ends this pass, and the step value 0 ends the loop.
                    If (File.GetAttributes(Ressources.TraiterVariables(Valreren.Kernel.Params.iSysteme.CheminBaseUtilisateur, NumeroUtilisateurCree)) And FileAttributes.ReadOnly) <> 0 Then
                        'Création du fichier impossible, on quitte !
                        Kernel.OutilsEcran.MessageErreur("MsgAttention", "MsgRODatabase1", "", "", Nothing, Nothing)
                        EtapeSuivante = 0
                        Exit Select
                    End If


                    ' Invalid or missing data leads first to an optional import, when the user
                    ' number is above 0 and importable tables are found in the fixed folder. After
                    ' that comes the choice of a chart of accounts.
                    If Not VerifierDonneesUtilisateur(NumeroUtilisateurCree) Then
                        If NumeroUtilisateurCree > 0 And Valreren.Kernel.Reprise.VerifierTablesFoxproReelles(NumeroUtilisateurCree, "C:\WAG2035") Then
                            'Proposer d'importer
                            If Kernel.OutilsEcran.Confirmer("", "Titre00151", "", "MsgImportation", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then

                                'Sauvegarder les valeurs car c'est le WAG5 qui va passer son temps à bâtarder le numéro d'utilisarteur !
                                Dim udm As Boolean = Valreren.Kernel.Params.iUtilisateur.UtilisateurDemo
                                Dim unu As Integer = Valreren.Kernel.Params.iUtilisateur.Numero
                                Dim cbu As String = Valreren.Kernel.Params.iUtilisateur.CheminBase

                                Valreren.Kernel.Params.iUtilisateur.UtilisateurDemo = False
                                Valreren.Kernel.Params.iUtilisateur.Numero = NumeroUtilisateurCree
                                Valreren.Kernel.Params.iUtilisateur.CheminBase = Valreren.Kernel.Ressources.TraiterVariables(Valreren.Kernel.Params.iSysteme.CheminBaseUtilisateur, NumeroUtilisateurCree)

                                Dim fw As New frmImportationDeVersion5
                                Dim r As DialogResult = fw.ShowDialog

                                Valreren.Kernel.Params.iUtilisateur.UtilisateurDemo = udm
                                Valreren.Kernel.Params.iUtilisateur.Numero = unu
                                Valreren.Kernel.Params.iUtilisateur.CheminBase = cbu

                                ' After a successful import the structure is checked against the
                                ' reference database and step 50 runs again, so the imported data
                                ' goes through VerifierDonneesUtilisateur. On any other result the
                                ' partial data is erased and the chart-of-accounts choice follows.
                                If r = DialogResult.OK Then
                                    'Vérifier la structure de la base créée
                                    Valreren.Kernel.StructureBase.VerifierStructureBase(Valreren.Kernel.Params.iSysteme.CheminBaseReference, Ressources.TraiterVariables(Valreren.Kernel.Params.iSysteme.CheminBaseUtilisateur, NumeroUtilisateurCree), True, True)
                                    EtapeSuivante = 50
                                    Exit Select
                                Else
                                    OutilsUtilisateur.EffacerDonnéesUtilisateur(NumeroUtilisateurCree)
                                End If
                            End If
                        End If

                        'Choisir un plan comptable
                        Frm = New frmChoixPlanComptable(NumeroUtilisateurCree)
                        Res = Frm.ShowDialog(Me)
                        If Res = DialogResult.Yes Then
                            'réinitialisation des données de l'utilisateur avec le plan comptable sélectionné
                            If Not OutilsUtilisateur.InitialiserDonnéesUtilisateur(NumeroUtilisateurCree, CType(Frm, frmChoixPlanComptable).PlanComptable) Then
                                Res = DialogResult.Abort
                            End If
                        End If

                        'Définir les utilisateurs de démo ou réels 
                        OutilsUtilisateur.PositionnerBaseDemoOuReelle(NumeroUtilisateurCree)

                    Else
                        ' Valid data skips initialization. The demo-or-real setup runs only in a
                        ' non-demo version, the structure is checked, and Res is forced to Yes so
                        ' loading follows.
                        If Not UtilisateurDemo Then OutilsUtilisateur.PositionnerBaseDemoOuReelle(NumeroUtilisateurCree)
                        Valreren.Kernel.StructureBase.VerifierStructureBase(Valreren.Kernel.Params.iSysteme.CheminBaseReference, Ressources.TraiterVariables(Valreren.Kernel.Params.iSysteme.CheminBaseUtilisateur, NumeroUtilisateurCree), True, True)
                        Res = DialogResult.Yes

                    End If
                    ' A failed load, for example a wrong general password in ChargerUtilisateur,
                    ' sends the user back to the chooser instead of ending the process.
                    If Res = DialogResult.Yes Then
                        If ChargerUtilisateur(NumeroUtilisateurCree) Then
                            EtapeSuivante = 60
                        Else
                            EtapeSuivante = 40
                        End If
                    Else
                        EtapeSuivante = 40
                    End If

                Case 60
                    ' The LSV screen appears only at startup, and only when the loaded user's
                    ' settings do not turn it off.
                    If Not Valreren.Kernel.Params.iUtilisateur.NePasAfficherLSV And Not AppelDepuisMenu Then
                        Dim Frm3 As New frmLSV(frmLSV.MODE.ModeAvecCheckbox)
                        Frm3.ShowDialog(Me)
                    End If

                    EtapeSuivante = 70
                Case 70
                    ' Correctifs are skipped for user number 0 and in archive mode. The step is
                    ' then set to 0, which ends the loop.
                    If NumeroUtilisateurCree <> 0 And Not Valreren.Kernel.Params.iUtilisateur.ModeArchive Then
                        Valreren.Kernel.StructureBase.AppliquerLesCorrectifs(False)
                    End If
                    EtapeSuivante = 0

                Case Else
                    Throw New InvalidOperationException("Ecran incorrect dans boucle des écrans de gestion des utilisateurs")
            End Select
        Loop While EtapeSuivante > 0
    End Sub

    ''' <summary>
    ''' Clones of the three shared parameter sets are taken first. They are put back whenever
    ''' loading fails or the general password is not confirmed, so a failed attempt leaves the
    ''' previous user active. On success the method rebuilds the custom tools menu and returns True.
    ''' </summary>
    Private Function ChargerUtilisateur(NumeroUtilisateur As Integer) As Boolean
        Dim n As Integer = NumeroUtilisateur
        Dim sauveutil As Valreren.Kernel.Params.ParametresUtilisateur = CType(Valreren.Kernel.Params.iUtilisateur.Clone(), Params.ParametresUtilisateur)
        Dim sauveecran As Valreren.Kernel.Params.ParametresEcran = CType(Valreren.Kernel.Params.iEcran.Clone(), Params.ParametresEcran)
        Dim sauvecompta As Valreren.Kernel.Params.ParametresCompta = CType(Valreren.Kernel.Params.iCompta.Clone(), Params.ParametresCompta)

        ' This call replaces the global parameter objects with those of user n.
        If Params.ChargerParametresUtilisateur(n, 0) Then

            ' The password dialog opens only when the user has a general password. The dialog
            ' reports the outcome through MdpGeneralOK.
            If Params.iUtilisateur.MdpGeneral <> "" Then

                Dim Frmw As New frmMotDePasse(frmMotDePasse.MODE.ModeGeneral, "")
                Frmw.ShowDialog(Me)
                If Not Params.iUtilisateur.MdpGeneralOK Then

                    Params.iUtilisateur = sauveutil
                    Params.iEcran = sauveecran
                    Params.iCompta = sauvecompta

                    Return False
                End If
            End If


            '-------------
            'Afficher les outils personnalisés par l'utilisateur
            Dim pos = -1
            Dim i As Integer = 0

            ' Looks for the separator tagged as the start of custom tools, which an earlier load
            ' added, and records its index.
            For Each ctrl As ToolStripItem In OutilsToolStripMenuItem.DropDownItems
                If ctrl.Tag = "DEBUT_DES_OUTILS_PERSOS" Then
                    pos = i
                    Exit For
                End If
                i += 1
            Next
            ' Items are removed from the end back to the marker, inclusive, so removing one does
            ' not shift the indexes still to be visited. For example, with 10 items and the marker
            ' at 6, items 9, 8, 7 and 6 are removed and 6 remain. Removal happens only when the
            ' marker is not the first item.
            If pos > 0 Then

                For i = OutilsToolStripMenuItem.DropDownItems.Count - 1 To pos Step -1

                    'supprimer l'outil de la collection
                    OutilsToolStripMenuItem.DropDownItems.RemoveAt(i)
                Next

            End If
            Dim da As New OleDb.OleDbDataAdapter("select * from agfout", Params.iUtilisateur.Base)
            Dim dt As New Data.DataTable
            da.Fill(dt)
            ' The marker separator is added only when the table has rows. When there are no tools,
            ' no marker is added, and the next load finds nothing to remove.
            Dim t As New ToolStripSeparator
            t.Tag = "DEBUT_DES_OUTILS_PERSOS"

            'ajouter un séparateur
            If dt.Rows.Count > 0 Then
                OutilsToolStripMenuItem.DropDownItems.Add(t)
            End If
            For Each dr As DataRow In dt.Rows


                ' Each row's libelle becomes the menu caption and its programme value becomes the
                ' Tag, which OutilsPersos_Click runs.
                Dim tsi As ToolStripItem = OutilsToolStripMenuItem.DropDownItems.Add(dr("libelle"))
                tsi.Tag = dr("programme")
                AddHandler tsi.Click, AddressOf OutilsPersos_Click
            Next

            Return True
        Else
            Params.iUtilisateur = sauveutil
            Params.iEcran = sauveecran
            Params.iCompta = sauvecompta



            Return False
        End If


    End Function


    ''' <summary>
    ''' Runs the command line stored in the clicked item's Tag. If starting it throws, the message
    ''' Err00033 is shown with %1 replaced by that command.
    ''' </summary>
    Private Sub OutilsPersos_Click(sender As Object, e As EventArgs)
        Dim p = ""
        Try


            p = CType(sender, ToolStripItem).Tag

            Shell(p, AppWinStyle.NormalFocus)


        Catch ex As Exception
            Dim S = Ressources.LireChaine("Err00033", False)
            S = S.Replace("%1", p)
            Valreren.Kernel.Outils.Erreur(S, "", "", "MsgErreur", MsgBoxStyle.Exclamation)
        End Try

    End Sub

#End Region

#Region "Restauration"
    ''' <summary>
    ''' Opens the backup screen as an MDI child and sets SauvegardeEnCours before showing it. This
    ''' method never sets the flag back.
    ''' </summary>
    Private Sub Sauvegarder()
        Try
            Dim Frm As New frmSauvegarde
            Frm.MdiParent = Me
            AddHandler Frm.FormClosed, AddressOf AllFormClosed
            Valreren.Kernel.Params.iSysteme.SauvegardeEnCours = True
            Frm.Show()
        Catch ex As Exception
            Outils.AfficherException(ex, "", "")
        End Try
    End Sub

    Private Sub Restaurer()

        ' %1 becomes the user number padded to two digits, followed by " - " and the user's name.
        ' For example, user 3 gives "03 - " and then the name.
        Dim StrMsg As String = Ressources.LireChaine("Msg000041", False)
        StrMsg = StrMsg.Replace("%1", Format(Params.iUtilisateur.Numero, "00") & " - " & Params.iUtilisateur.Nom)
        ' The restore screen opens only after the user confirms with Yes.
        If Kernel.OutilsEcran.Confirmer("", "MsgAttention", StrMsg, "", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            Try
                ' On demande au MDI Me (c’est à dire frmMain)  de créer une nouvelle instance
                ' Du formulaire frmRestauration
                ' ----------------------------
                Dim Frm As New frmRestauration
                ' On déclare que cette application sera le MDI (Parent) de 
                ' Celle qui va se charger
                ' ------------------------------------------------
                Frm.MdiParent = Me
                AddHandler Frm.FormClosed, AddressOf AllFormClosed

                ' On lui demande à présent de s’afficher
                ' -------------------------------------
                Frm.Show()

            Catch ex As Exception
                Outils.AfficherException(ex, "", "")
            End Try
        End If

	End Sub

#End Region

#Region "Barres d'outils"


    ''' <summary>
    ''' These three entries pass a fixed key to ExecuterBarreOutils. The other toolbar handlers
    ''' below pass the item's own caption.
    ''' </summary>
    Private Sub Test1ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Test1ToolStripMenuItem.Click
        ExecuterBarreOutils("Dépenses", Me)
    End Sub


    Private Sub BrouillardDeSaisieDesActesMédicauxToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BrouillardDeSaisieDesActesMédicauxToolStripMenuItem.Click
        ExecuterBarreOutils("Actes", Me)
    End Sub


    Private Sub BrouillardDeSaisieDesAutresRecettesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BrouillardDeSaisieDesAutresRecettesToolStripMenuItem.Click
        ExecuterBarreOutils("Recettes", Me)
    End Sub

    ''' <summary>
    ''' The visible caption is the key given to ExecuterBarreOutils, so changing the text of a menu
    ''' item or button changes which action runs.
    ''' </summary>
    Private Sub AjouterUneDépenseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AjouterUneDépenseToolStripMenuItem.Click
        ExecuterBarreOutils(CType(sender, ToolStripMenuItem).Text, Me)
    End Sub

    Private Sub AjouterUnActeMédicalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AjouterUnActeMédicalToolStripMenuItem.Click
        ExecuterBarreOutils(CType(sender, ToolStripMenuItem).Text, Me)
    End Sub

    Private Sub SaisieEnGrappeDesActesMédicauxToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaisieEnGrappeDesActesMédicauxToolStripMenuItem.Click
        ExecuterBarreOutils(CType(sender, ToolStripMenuItem).Text, Me)
    End Sub

    Private Sub SaisieDuneRecetteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaisieDuneRecetteToolStripMenuItem.Click
        ExecuterBarreOutils(CType(sender, ToolStripMenuItem).Text, Me)
    End Sub


    ''' <summary>
    ''' The split buttons react only to a click on their main part, and they pass their caption the
    ''' same way.
    ''' </summary>
    Private Sub ToolStripSplitButton1_ButtonClick(sender As Object, e As EventArgs) Handles ToolStripSplitButton1.ButtonClick
        ExecuterBarreOutils(CType(sender, ToolStripSplitButton).Text, Me)
    End Sub

    Private Sub ToolStripSplitButton2_ButtonClick(sender As Object, e As EventArgs) Handles ToolStripSplitButton2.ButtonClick
        ExecuterBarreOutils(CType(sender, ToolStripSplitButton).Text, Me)
    End Sub

    Private Sub ToolStripSplitButton3_ButtonClick(sender As Object, e As EventArgs) Handles ToolStripSplitButton3.ButtonClick
        ExecuterBarreOutils(CType(sender, ToolStripSplitButton).Text, Me)
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        ExecuterBarreOutils(CType(sender, ToolStripButton).Text, Me)
    End Sub

    ''' <summary>
    ''' Any click on an item of ToolStrip1 also calls SauverDernierMenu with Nothing, in addition to
    ''' that item's own Click handler.
    ''' </summary>
    Private Sub ToolStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked
        SauverDernierMenu(Nothing)
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        ExecuterBarreOutils(CType(sender, ToolStripButton).Text, Me)
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        ExecuterBarreOutils(CType(sender, ToolStripButton).Text, Me)
    End Sub

    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        ExecuterBarreOutils(CType(sender, ToolStripButton).Text, Me)
    End Sub

    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        ExecuterBarreOutils(CType(sender, ToolStripButton).Text, Me)
    End Sub

    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        ExecuterBarreOutils(CType(sender, ToolStripButton).Text, Me)
    End Sub

    Private Sub ToolStripButton8_Click(sender As Object, e As EventArgs) Handles ToolStripButton8.Click
        ExecuterBarreOutils(CType(sender, ToolStripButton).Text, Me)
    End Sub

    Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs) Handles ToolStripButton9.Click
        ExecuterBarreOutils(CType(sender, ToolStripButton).Text, Me)
    End Sub

    Private Sub ToolStripButton10_Click(sender As Object, e As EventArgs) Handles ToolStripButton10.Click
        ExecuterBarreOutils(CType(sender, ToolStripButton).Text, Me)
    End Sub

    Private Sub ToolStripButton11_Click(sender As Object, e As EventArgs) Handles ToolStripButton11.Click
        ExecuterBarreOutils(CType(sender, ToolStripButton).Text, Me)
    End Sub

    Private Sub ToolStripButton12_Click(sender As Object, e As EventArgs) Handles ToolStripButton12.Click
        ExecuterBarreOutils(CType(sender, ToolStripButton).Text, Me)
    End Sub

    Private Sub ToolStripButton13_Click(sender As Object, e As EventArgs) Handles ToolStripButton13.Click
        ExecuterBarreOutils(CType(sender, ToolStripButton).Text, Me)
    End Sub

    Private Sub ToolStripButton14_Click(sender As Object, e As EventArgs) Handles ToolStripButton14.Click
        ExecuterBarreOutils(CType(sender, ToolStripButton).Text, Me)
    End Sub

    Private Sub ToolStripButton15_Click(sender As Object, e As EventArgs) Handles ToolStripButton15.Click
        ExecuterBarreOutils(CType(sender, ToolStripButton).Text, Me)
    End Sub

    Private Sub ToolStripButton16_Click(sender As Object, e As EventArgs) Handles ToolStripButton16.Click
        ExecuterBarreOutils(CType(sender, ToolStripButton).Text, Me)
    End Sub

    Private Sub ToolStripButton17_Click(sender As Object, e As EventArgs) Handles ToolStripButton17.Click
        ExecuterBarreOutils(CType(sender, ToolStripButton).Text, Me)
    End Sub

    Private Sub ToolStripButton18_Click(sender As Object, e As EventArgs) Handles ToolStripButton18.Click
        ExecuterBarreOutils(CType(sender, ToolStripButton).Text, Me)
    End Sub

    Private Sub ToolStripButton19_Click(sender As Object, e As EventArgs) Handles ToolStripButton19.Click
        ExecuterBarreOutils(CType(sender, ToolStripButton).Text, Me)
    End Sub

    Private Sub ToolStripButton20_Click(sender As Object, e As EventArgs) Handles ToolStripButton20.Click
        ExecuterBarreOutils(CType(sender, ToolStripButton).Text, Me)
    End Sub

    Private Sub ToolStripButton21_Click(sender As Object, e As EventArgs) Handles ToolStripButton21.Click
        ExecuterBarreOutils(CType(sender, ToolStripButton).Text, Me)
    End Sub

#End Region

#Region "Appel des écrans principaux"

    ''' <summary>
    ''' Opens the journal of entries by rubric in Brouillard mode as an MDI child. Any error is
    ''' shown to the user instead of being thrown.
    ''' </summary>
    Private Sub ParRubrique2035ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ParRubrique2035ToolStripMenuItem.Click
        Try
            Dim Frm As New frmJournalEcrituresParRubriques(frmJournalEcrituresParRubriques.eMode.Brouillard)
            AddHandler Frm.FormClosed, AddressOf AllFormClosed
            Frm.MdiParent = Me
            Frm.Show()
        Catch ex As Exception
            Outils.AfficherException(ex, "", "")
        End Try
	End Sub

    ''' <summary>
    ''' SaisieMdpPersonnel asks for the personal password under the given title. The balance opens
    ''' only if MdpPersoOK is set afterwards.
    ''' </summary>
    Private Sub BalanceDescomptesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BalanceDescomptesToolStripMenuItem.Click

        SaisieMdpPersonnel(Ressources.LireChaine("Titre00095", False))
        If Params.iUtilisateur.MdpPersoOK Then
            Try
                Dim Frm As New frmBalanceDesComptes
                AddHandler Frm.FormClosed, AddressOf AllFormClosed
                Frm.MdiParent = Me
                Frm.Show()
            Catch ex As Exception
                Outils.AfficherException(ex, "", "")

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Uses the same personal-password gate as the balance, with its own title, before opening the
    ''' balance export screen.
    ''' </summary>
    Private Sub ExportDeLaBalanceToolStripMenuItem_Click(sender As Object, e As EventArgs)

        SaisieMdpPersonnel(Ressources.LireChaine("Titre00096", False))
        If Params.iUtilisateur.MdpPersoOK Then
            Try
                Dim Frm As New frmExportBalance
                AddHandler Frm.FormClosed, AddressOf AllFormClosed
                Frm.MdiParent = Me
                Frm.Show()
            Catch ex As Exception
                Outils.AfficherException(ex, "", "")

            End Try
        End If
    End Sub

    Private Sub AnalysesAnnuellesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnalysesAnnuellesToolStripMenuItem.Click
    End Sub

    ''' <summary>
    ''' Opens the tiers-payant report in Traites mode, and only after the personal password has been
    ''' confirmed.
    ''' </summary>
    Private Sub EditionDesTierspayantTraitésToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditionDesTierspayantTraitésToolStripMenuItem.Click
        SaisieMdpPersonnel(Ressources.LireChaine("Titre00106", False))
        If Params.iUtilisateur.MdpPersoOK Then


            Try

                Dim Frm As New frmEditionTP(frmEditionTP.eMode.Traites)
                AddHandler Frm.FormClosed, AddressOf AllFormClosed
                Frm.MdiParent = Me
                Frm.Show()
            Catch ex As Exception
                Outils.AfficherException(ex, "", "")
            End Try
        End If
	End Sub


#End Region


#Region "Ecrans autonomes pour toutes les versions"

    ''' <summary>
    ''' Opens date selection for the medical activity journal, with help key Aide00020.
    ''' </summary>
    Private Sub ImpressionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImpressionToolStripMenuItem.Click
        Try
            Dim Frm As New frmEditionSelectionDates(frmEditionSelectionDates.eMode.JournalActiviteMedicale, "Aide00020")
            AddHandler Frm.FormClosed, AddressOf AllFormClosed
            Frm.MdiParent = Me
            Frm.Show()
        Catch ex As Exception
            Outils.AfficherException(ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the same date selection form in daily turnover mode, with help key Aide00021.
    ''' </summary>
    Private Sub ImpressionToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ImpressionToolStripMenuItem1.Click
        Try
            Dim Frm As New frmEditionSelectionDates(frmEditionSelectionDates.eMode.ChiffreAffaireJournalier, "Aide00021")
            AddHandler Frm.FormClosed, AddressOf AllFormClosed
            Frm.MdiParent = Me
            Frm.Show()
        Catch ex As Exception
            Outils.AfficherException(ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Opens year selection for the annual depreciation table, offering every year.
    ''' </summary>
    Private Sub TableauAnnuelDesAmmortissementsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TableauAnnuelDesAmmortissementsToolStripMenuItem.Click
        Dim Frm1 As New frmEditionSelectionAnnee(frmEditionSelectionAnnee.eMode.TableauAnnuelAmortissements, "Aide00027", frmEditionSelectionAnnee.eModeDate.ToutesAnnees)
        AddHandler Frm1.FormClosed, AddressOf AllFormClosed
        Frm1.MdiParent = Me
        Frm1.Show()

    End Sub

    ''' <summary>
    ''' Opens the daily activity screen in medical activity journal mode.
    ''' </summary>
    Private Sub ConsultationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConsultationToolStripMenuItem.Click
        Try
            Dim Frm As New frmActiviteJournaliere(frmActiviteJournaliere.eMode.JournalActiviteMedicale)
            AddHandler Frm.FormClosed, AddressOf AllFormClosed
            Frm.MdiParent = Me
            Frm.Show()
        Catch ex As Exception
            Outils.AfficherException(ex, "", "")
        End Try
	End Sub

    ''' <summary>
    ''' Opens the same daily activity screen in daily turnover mode.
    ''' </summary>
    Private Sub ConsultationToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ConsultationToolStripMenuItem1.Click
        Try
            Dim Frm As New frmActiviteJournaliere(frmActiviteJournaliere.eMode.ChiffreAffairesJournalier)
            AddHandler Frm.FormClosed, AddressOf AllFormClosed
            Frm.MdiParent = Me
            Frm.Show()
        Catch ex As Exception
            Outils.AfficherException(ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Saves the column sizes and positions of the grid returned by ChercherDataGridView, then
    ''' shows a confirmation with %ECRAN replaced by the caption of the grid's parent. When no grid
    ''' is found, nothing happens.
    ''' </summary>
    Private Sub EnregistrerLaTailleEtLaPositionDesColonnesToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles EnregistrerLaTailleEtLaPositionDesColonnesToolStripMenuItem1.Click
        Dim ctrl = ChercherDataGridView()
        If Not IsNothing(ctrl) Then
            OutilsGrille.SauverParametrageColonnes(CType(ctrl, DataGridView), True, "")
            Dim m = Ressources.LireChaine("Msg000086", False).Replace("%ECRAN", ctrl.Parent.Text)
            Kernel.OutilsEcran.MessageInformation("Titre00128", "", "", m)
        End If
    End Sub

#End Region

End Class
