Imports Valreren.Kernel

Imports System.Drawing
Imports Valreren.Report


Partial Public Class frmParametres
    Inherits modTooltipAide

    ' Couleurs choisies à l'écran, enregistrées par OK (vides tant que l'utilisateur n'en a pas défini)
    Private m_couleurEcrans As Color
    ''' <summary>
    ''' Color.IsEmpty is how AfficherApparence and EnregistrerParametres tell an undefined colour
    ''' apart from a real one, so black still counts as a chosen colour.
    ''' </summary>
    Private m_couleurFond As Color

#Region "Evènements Public"

#End Region

#Region "Méthodes evenementielles"

    ''' <summary>
    ''' The form sets up tooltips, help, look and title first, and AfficherParametres runs last so
    ''' it fills controls that are already initialised.
    ''' </summary>
    Private Sub frmParametres_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        InitialiserModele(ToolTip1, HelpProvider1, False, TabControl1, Nothing)
        ChangerLook(Me, True, True, True)
        ChangerTitre(Me, "", "Paramètres utilisateur")
        ' le concepteur marque les zones en erreur
        ErrorProvider1.Clear()
        AfficherParametres()
    End Sub

    ''' <summary>
    ''' The tooltip component follows the on/off state raised by the base form.
    ''' </summary>
    Private Sub frmParametres_agTooltipActivationChange(ByVal Etat As Boolean) Handles Me.agTooltipActivationChange
        ToolTip1.Active = Etat
    End Sub

    ''' <summary>
    ''' All key handling for the screen is passed to the shared OutilsEcran routine.
    ''' </summary>
    Private Sub frmParametres_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        OutilsEcran.TraiterKeyDown(sender, e)
    End Sub

    ''' <summary>Le focus va à la première zone de l'onglet choisi.</summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TabControl1.SelectedIndexChanged
        ' The search starts from the tab page itself, moving forward through tab stops and nested
        ' controls without wrapping, so the first tab stop inside the page gets the focus.
        TabControl1.SelectedTab.SelectNextControl(TabControl1.SelectedTab, True, True, True, False)
    End Sub

    ''' <summary>
    ''' The eighteen zones listed here must be the same as the zones array in
    ''' CtrlDeuxBoutons1_agBouton1Click, because OK reads the errors that this handler leaves in
    ''' ErrorProvider1.
    ''' </summary>
    Private Sub Saisie_agSaisieTerminee(ByVal Ctrl As Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) _
        Handles ctrlAPPEXP.agSaisieTerminee, ctrlRETEXP.agSaisieTerminee, ctrlVIRAPP.agSaisieTerminee, ctrlVIRRET.agSaisieTerminee,
                ctrlACHIMO.agSaisieTerminee, ctrlCESIMO.agSaisieTerminee, ctrlDOTAMO.agSaisieTerminee, ctrlREIAMO.agSaisieTerminee,
                CtrlCpteTres1.agSaisieTerminee, CtrlCpteTres2.agSaisieTerminee, CtrlCpteTres3.agSaisieTerminee, CtrlCpteTres4.agSaisieTerminee,
                cTIE.agSaisieTerminee, cACT.agSaisieTerminee, cCOE.agSaisieTerminee, cCPT.agSaisieTerminee, cCPTTIE.agSaisieTerminee, cCTP.agSaisieTerminee
        ' seule une zone modifiée est jugée : une valeur déjà enregistrée ne bloque pas l'enregistrement des autres
        If ValeurModifiee Then OutilsEcran.Erreur(Erreur, ErrorProvider1.GetError(Ctrl), ErrorProvider1, Ctrl)
    End Sub

    ''' <summary>"Désactiver l'ensemble des avertissements" rend les choix de détail sans objet.</summary>
    Private Sub ObligationsLegales_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox1.CheckedChanged, CheckBox2.CheckedChanged, CheckBox3.CheckedChanged, CheckBox4.CheckedChanged
        GroupBox14.Enabled = Not CheckBox1.Checked
    End Sub

    ''' <summary>Vérifier maintenant : les contrôles légaux avec les paramètres enregistrés.</summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        ' The check runs on the stored parameters, so ticks not yet confirmed with OK are not
        ' taken into account.
        OutilsCompta.check_obligations_legales(True)
    End Sub

    Private Sub btnFISimaj_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFISimaj.Click
        FISImaj2.VerifierEtInstallerMAJ(True)
    End Sub

    Private Sub visulog_Click(ByVal sender As Object, ByVal e As EventArgs) Handles visulog.Click
        ' This is the same Journal.log, in the program folder, whose new lines the file
        ' reorganisation screen displays.
        OuvrirJournal("Journal.log")
    End Sub

    Private Sub visulogex_Click(ByVal sender As Object, ByVal e As EventArgs) Handles visulogex.Click
        OuvrirJournal("Exceptions.log")
    End Sub

    Private Sub visumajbd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles visumajbd.Click
        OuvrirJournal("MajBase.log")
    End Sub

    Private Sub btnColorFen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnColorFen.Click
        ' The dialog opens on the current choice, and Cancel leaves the field as it was; the
        ' preview is refreshed either way.
        cd.Color = m_couleurEcrans
        If cd.ShowDialog(Me) = DialogResult.OK Then m_couleurEcrans = cd.Color
        AfficherApparence()
    End Sub

    Private Sub btnColorFond_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnColorFond.Click
        cd.Color = m_couleurFond
        If cd.ShowDialog(Me) = DialogResult.OK Then m_couleurFond = cd.Color
        AfficherApparence()
    End Sub

    Private Sub btnImgFond_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnImgFond.Click
        ' Clearing FileName stops the dialog from offering the previous path; the filter has two
        ' entries, Images and *.*. Cancel keeps the current image.
        ofd.FileName = ""
        ofd.Filter = "Images|*.bmp;*.gif;*.jpg;*.jpeg;*.png|*.*|*.*"
        If ofd.ShowDialog(Me) = DialogResult.OK Then m_imagefond = ofd.FileName
        AfficherApparence()
    End Sub

    Private Sub CtrlDeuxBoutons1_agBouton1Click() Handles CtrlDeuxBoutons1.agBouton1Click
        ' la zone active termine sa saisie, puis chaque zone modifiée est vérifiée : une erreur garde l'écran ouvert
        OutilsEcran.TerminerSaisie(Me)
        ' The order and content match the Handles list of Saisie_agSaisieTerminee.
        Dim zones() As Control = {ctrlAPPEXP, ctrlRETEXP, ctrlVIRAPP, ctrlVIRRET, ctrlACHIMO, ctrlCESIMO, ctrlDOTAMO, ctrlREIAMO,
                                  CtrlCpteTres1, CtrlCpteTres2, CtrlCpteTres3, CtrlCpteTres4, cTIE, cACT, cCOE, cCPT, cCPTTIE, cCTP}
        For Each c As Control In zones
            ' DirectCast throws if a zone does not implement IControleAg, so any zone added here
            ' must implement it.
            DirectCast(c, OutilsEcran.IControleAg).agVerifierSaisie(True)
        Next
        ' Any non-empty error text, including one left over from earlier typing, keeps the screen
        ' open with nothing saved.
        If zones.Any(Function(c) ErrorProvider1.GetError(c) <> "") Then Exit Sub
        ' Saving comes before the event, so frmMain.ActualiserEcran reads the new values in
        ' memory.
        EnregistrerParametres()
        RaiseEvent agParametresModifies()
        Me.Close()
    End Sub

    Private Sub CtrlDeuxBoutons1_agBouton2Click() Handles CtrlDeuxBoutons1.agBouton2Click
        ' Cancel writes nothing: iEcran, iUtilisateur and iCompta change only inside
        ' EnregistrerParametres, so the choices held in the fields are lost when the form closes.
        Me.Close()
    End Sub

    ''' <summary>Le reste du programme relit les paramètres en mémoire : la fenêtre principale se remet à jour.</summary>
    Private Sub frmParametres_agParametresModifies() Handles Me.agParametresModifies
        ' If the main form is of any other type, no refresh takes place.
        If TypeOf iSysteme.MainForm Is frmMain Then DirectCast(iSysteme.MainForm, frmMain).ActualiserEcran()
    End Sub
#End Region

#Region "Lecture et enregistrement"

    ''' <summary>Les paramètres de l'utilisateur chargés (Params.ChargerParametresUtilisateur) et ceux lus à l'usage.</summary>
    Private Sub AfficherParametres()
        Dim b As OleDb.OleDbConnection = iUtilisateur.Base
        With iEcran
            ' The colours and image are copied into fields, so the pickers work on copies and
            ' iEcran stays unchanged until OK.
            m_couleurEcrans = .CouleurEcrans
            m_couleurFond = .CouleurFondEcran
            m_imagefond = .ImageFond
            cbABA.Checked = .ToolTips
            cbABAT.Checked = .ToolTipsGrilles
            cbAML.Checked = .SauverLargeurColonnes
            cbACF.Checked = .AfficherFrancs
            cbAME.Checked = .AfficherErreurs
            cbLASTMENU.Checked = .ReafficherMenus
            cbTEXTBO.Checked = .TexteSurBarreOutils
            cbATM.Checked = .TitresMajuscules
            cbADF.Checked = .EcransDeplacables
            cbESCQ.Checked = .QuitterSurEsc
        End With
        With iUtilisateur
            ' Only ReportMode 1 ticks the box; any other value leaves it unticked, and saving
            ' writes it back as 1 or 0.
            cbETATPLAN.Checked = (.ReportMode = 1)
            cbPS.Checked = .PointsDeSuite
            cbLSV.Checked = .NePasAfficherLSV
            cbNOSAVE.Checked = .NePasProposerSauvegarde
            ' The passwords are shown decrypted and are encrypted again at save time.
            tbMDPG.Text = Protection.DeCrypter(.MdpGeneral, True)
            tbMDPP.Text = Protection.DeCrypter(.MdpPerso, True)
            CheckBox1.Checked = .aucuncontrolelegal
            CheckBox2.Checked = .nepascontrolerrecettesnonvalidees
            CheckBox3.Checked = .nepascontrolerdepensesnonvalidees
            CheckBox4.Checked = .nepascontrolerexercicenoncloture
        End With
        ' Setting Checked raises CheckedChanged only when the value changes, so this line applies
        ' the rule even when the stored value equals the designer default.
        GroupBox14.Enabled = Not CheckBox1.Checked
        With iCompta
            ctrlAPPEXP.agValue = .DefExploitantApport
            ctrlRETEXP.agValue = .DefExploitantRetrait
            ctrlVIRAPP.agValue = .DefVirInterneApport
            ctrlVIRRET.agValue = .DefVirInterneRetrait
            ctrlACHIMO.agValue = .DefImmoAchat
            ctrlCESIMO.agValue = .DefImmoCession
            ctrlDOTAMO.agValue = .DefAmortDotation
            ctrlREIAMO.agValue = .DefAmortReinteg
            cTIE.agValue = .DefTP
            cACT.agValue = .DefActe
            cCOE.agValue = .DefCoef
            cCPT.agValue = .DefCompteRecette
            cCPTTIE.agValue = .DefCompteTP
            cCTP.agValue = .DefCompteTresorerie
            ' Each radio pair is set to the value and to its opposite, so exactly one button of
            ' the pair is ticked.
            rbREFO.Checked = .SaisieRef : rbREFN.Checked = Not .SaisieRef
            rbCOEO.Checked = .SaisieCoeff : rbCOEN.Checked = Not .SaisieCoeff
            rbAUTO.Checked = .SaisieDontAutre : rbAUTN.Checked = Not .SaisieDontAutre
            CtrlCpteTres3.agValue = .DefCompteTresorerieTP
            CtrlCpteTres4.agValue = .DefCompteTresorerieTPDIF
        End With
        ' lus par la remise en banque (frmRemiseEnBanqueSuite)
        CtrlCpteTres1.agValue = DBnullDonneVide(LireParametre(b, "agfsys6", "VAF", "DEFCOMPTETRESORERIECHQ", TypeParametre.Texte))
        CtrlCpteTres2.agValue = DBnullDonneVide(LireParametre(b, "agfsys6", "VAF", "DEFCOMPTETRESORERIECB", TypeParametre.Texte))
        ' Only a stored 1 ticks the box; SauverOption writes these same codes back as 1 or 0.
        edchq.Checked = (LireParametre(b, "agfsys6", "VAF", "PASBORDEREAUCHQ") = 1)
        edcb.Checked = (LireParametre(b, "agfsys6", "VAF", "PASBORDEREAUCB") = 1)
        AfficherApparence()
    End Sub

    ''' <summary>Aperçu des couleurs et de l'image de fond choisies.</summary>
    Private Sub AfficherApparence()
        ' The window colour is always applied. The background colour is applied only when defined,
        ' otherwise the button keeps its current colour.
        btnColorFen.BackColor = m_couleurEcrans
        If Not m_couleurFond.IsEmpty Then btnColorFond.BackColor = m_couleurFond
        Try
            ' File.Exists is False for a missing or empty path, which clears the preview; a file
            ' that cannot be loaded as an image throws and is also cleared.
            btnImgFond.BackgroundImage = If(System.IO.File.Exists(m_imagefond), Image.FromFile(m_imagefond), Nothing)
        Catch ex As Exception
            btnImgFond.BackgroundImage = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Enregistre les paramètres dans agfsys, agfsys6, agfprm et agfuser (mots de passe chiffrés) et
    ''' les met en mémoire, là où le programme les relit.
    ''' </summary>
    Private Sub EnregistrerParametres()
        Dim b As OleDb.OleDbConnection = iUtilisateur.Base
        With iEcran
            ' Memory is always updated, but an undefined colour writes no row, so the colour
            ' already stored in agfsys stays.
            .CouleurEcrans = m_couleurEcrans
            .CouleurFondEcran = m_couleurFond
            .ImageFond = m_imagefond
            If Not m_couleurEcrans.IsEmpty Then SauverParametre(b, "agfsys", "VAF", "COULECR", montant:=CouleurVB2FP(m_couleurEcrans))
            If Not m_couleurFond.IsEmpty Then SauverParametre(b, "agfsys", "VAF", "COULFOND", montant:=CouleurVB2FP(m_couleurFond))
            ' When no image is chosen, empty text is stored.
            SauverParametre(b, "agfsys", "VAF", "IMAFOND", texte:=If(m_imagefond, ""))
            ' MOVECR goes to agfsys directly, while SauverOption writes to agfsys6.
            .EcransDeplacables = cbADF.Checked : SauverParametre(b, "agfsys", "VAF", "MOVECR", IIf(cbADF.Checked, 1, 0))
            ' SauverOption both stores the box as 1 or 0 and returns its state, so each line saves
            ' and updates memory in one step.
            .ToolTips = SauverOption("TOOLTIP", cbABA)
            .ToolTipsGrilles = SauverOption("TOOLTIPGRID", cbABAT)
            .SauverLargeurColonnes = SauverOption("SAUVERCOLONNES", cbAML)
            .AfficherFrancs = SauverOption("AFFICHERFRANCS", cbACF)
            .AfficherErreurs = SauverOption("AFFICHERERREURS", cbAME)
            .ReafficherMenus = SauverOption("REAFFICHERMENUS", cbLASTMENU)
            .TexteSurBarreOutils = SauverOption("TEXTEBARREOUTILS", cbTEXTBO)
            .TitresMajuscules = SauverOption("TITRESMAJUSCULES", cbATM)
            .QuitterSurEsc = SauverOption("QUITTERSURESC", cbESCQ)
        End With
        With iUtilisateur
            .ReportMode = IIf(SauverOption("REPORTMODE", cbETATPLAN), 1, 0)
            .PointsDeSuite = SauverOption("POINTSDESUITE", cbPS)
            .NePasAfficherLSV = SauverOption("NEPASAFFICHERLSV", cbLSV)
            .NePasProposerSauvegarde = SauverOption("NEPASPROPOSERSAUVEGARDE", cbNOSAVE)
            .aucuncontrolelegal = SauverOption("AUCUNCONTROLELEGAL", CheckBox1)
            .nepascontrolerrecettesnonvalidees = SauverOption("NEPASCONTROLERRECETTESNONVALIDEES", CheckBox2)
            .nepascontrolerdepensesnonvalidees = SauverOption("NEPASCONTROLERDEPENSESNONVALIDEES", CheckBox3)
            .nepascontrolerexercicenoncloture = SauverOption("NEPASCONTROLEREXERCICENONCLOTURE", CheckBox4)
            ' The results are ignored because these two options have no copy in memory;
            ' AfficherParametres reads them back from agfsys6.
            SauverOption("PASBORDEREAUCHQ", edchq)
            SauverOption("PASBORDEREAUCB", edcb)
            ' The encrypted text is kept in memory and then written to agfuser through
            ' iSysteme.Base. OleDb parameters are positional, so the three AddWithValue calls must
            ' stay in the order mot, med, num.
            .MdpGeneral = Protection.Crypter(tbMDPG.Text)
            .MdpPerso = Protection.Crypter(tbMDPP.Text)
            Dim cmd As New OleDb.OleDbCommand("update agfuser set mot = ?, med = ? where num = ?", iSysteme.Base)
            cmd.Parameters.AddWithValue("?", .MdpGeneral)
            cmd.Parameters.AddWithValue("?", .MdpPerso)
            cmd.Parameters.AddWithValue("?", .Numero)
            cmd.ExecuteNonQuery()
        End With
        With iCompta
            ' Each account is written with the text of its label as the description, and the
            ' returned account updates iCompta.
            .DefExploitantApport = SauverCompte("VCD", "APPEXPL", ctrlAPPEXP.agValue, Label5.Text)
            .DefExploitantRetrait = SauverCompte("VCD", "RETEXPL", ctrlRETEXP.agValue, Label6.Text)
            .DefVirInterneApport = SauverCompte("VCD", "VIRAPP", ctrlVIRAPP.agValue, Label7.Text)
            .DefVirInterneRetrait = SauverCompte("VCD", "VIRRET", ctrlVIRRET.agValue, Label8.Text)
            .DefImmoAchat = SauverCompte("VCD", "IMMACH", ctrlACHIMO.agValue, Label9.Text)
            .DefImmoCession = SauverCompte("VCD", "IMMCES", ctrlCESIMO.agValue, Label10.Text)
            .DefAmortDotation = SauverCompte("VCD", "AMOGENE", ctrlDOTAMO.agValue, Label11.Text)
            .DefAmortReinteg = SauverCompte("VCD", "AMOREIN", ctrlREIAMO.agValue, Label12.Text)
            SauverCompte("VAF", "DEFCOMPTETRESORERIECHQ", CtrlCpteTres1.agValue, Label17.Text)
            SauverCompte("VAF", "DEFCOMPTETRESORERIECB", CtrlCpteTres2.agValue, Label18.Text)
            .DefCompteTresorerieTP = SauverCompte("VAF", "DEFCOMPTETRESORERIETP", CtrlCpteTres3.agValue, Label19.Text)
            .DefCompteTresorerieTPDIF = SauverCompte("VAF", "DEFCOMPTETRESORERIETPDIF", CtrlCpteTres4.agValue, Label20.Text)
            ' valeurs par défaut de la saisie des actes : la ligne unique de agfprm
            .DefTP = cTIE.agValue : .DefActe = cACT.agValue : .DefCoef = cCOE.agValue
            .DefCompteRecette = cCPT.agValue : .DefCompteTP = cCPTTIE.agValue : .DefCompteTresorerie = cCTP.agValue
            .SaisieRef = rbREFO.Checked : .SaisieCoeff = rbCOEO.Checked : .SaisieDontAutre = rbAUTO.Checked
            ' The command builder derives the insert and update commands from this select, which
            ' needs a key column in agfprm to generate the update.
            Dim da As New OleDb.OleDbDataAdapter("select * from agfprm", b)
            Dim cb As New OleDb.OleDbCommandBuilder(da)
            Dim dt As New DataTable
            da.Fill(dt)
            ' An empty table gets a new row, which Update inserts; otherwise only the first row is
            ' changed and any other rows are left alone.
            If dt.Rows.Count = 0 Then dt.Rows.Add(dt.NewRow)
            With dt.Rows(0)
                .Item("PRV_TIE") = iCompta.DefTP : .Item("PRV_ACT") = iCompta.DefActe : .Item("PRV_COE") = iCompta.DefCoef
                .Item("PRV_CPT") = iCompta.DefCompteRecette : .Item("PRV_CP9") = iCompta.DefCompteTP : .Item("PRV_CTP") = iCompta.DefCompteTresorerie
                .Item("PRS_REF") = iCompta.SaisieRef : .Item("PRS_COE") = iCompta.SaisieCoeff : .Item("PRS_AUT") = iCompta.SaisieDontAutre
            End With
            da.Update(dt)
        End With
    End Sub

    ''' <summary>Une case à cocher de agfsys6 (1 cochée, 0 sinon) ; rend son état.</summary>
    Private Function SauverOption(ByVal code As String, ByVal cb As CheckBox) As Boolean
        ' The option is always stored in agfsys6 under key VAF, with a value of 1 or 0.
        SauverParametre(iUtilisateur.Base, "agfsys6", "VAF", code, IIf(cb.Checked, 1, 0))
        Return cb.Checked
    End Function

    ''' <summary>Un compte par défaut (texte, libellé de sa zone) : VCD dans agfsys, VAF dans agfsys6 ; rend le compte.</summary>
    Private Function SauverCompte(ByVal cle As String, ByVal code As String, ByVal compte As String, ByVal libelle As String) As String
        ' "VCD" goes to agfsys and any other key to agfsys6; for example, ("VAF",
        ' "DEFCOMPTETRESORERIECB") is written to agfsys6.
        SauverParametre(iUtilisateur.Base, IIf(cle = "VCD", "agfsys", "agfsys6"), cle, code, texte:=compte, libelle:=libelle)
        Return compte
    End Function

    ''' <summary>Les journaux du poste, dans le dossier du programme, s'ouvrent dans le bloc-notes.</summary>
    Private Sub OuvrirJournal(ByVal Fichier As String)
        Try
            ' The path is quoted so that a folder with spaces, such as C:\Mon Dossier\Journal.log,
            ' reaches the editor as a single argument.
            Process.Start(iSysteme.NotepadExe, """" & System.IO.Path.Combine(Application.StartupPath, Fichier) & """")
        Catch ex As Exception
            ' Any failure to start the editor shows the MsgInvalidNotepad message instead of an
            ' exception.
            Outils.Erreur("", "MsgInvalidNotepad")
        End Try
    End Sub

#End Region
End Class
