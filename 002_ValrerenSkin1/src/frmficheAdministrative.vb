Imports Valreren.Kernel.Outils
Imports Valreren.Kernel.OutilsEcran
Imports Valreren.Kernel.OutilsReport
Imports Valreren.Kernel.Params
Imports Valreren.Kernel.Ressources

Public Class frmficheAdministrative
    Inherits modTooltipAide

#Region "Constructeur et Init globales"
    ''' <summary>
    ''' Le Nom du patient avec lequel cette form se construit
    ''' </summary>
    Private m_nomEC As String = ""
    ''' <summary>
    ''' La liste des tailles de police que l'on affichera dans le documemt
    ''' </summary>
    Private m_taillepolice As New ArrayList
    ''' <summary>
    ''' La table des noms des fiches administratives
    ''' </summary>
    Private m_listefiches As New DataTable
    ''' <summary>
    ''' L'index du patient, dans m_listefiches se trouvant à l'écran
    ''' </summary>
    Private m_indexliste As Integer = -1
    ''' <summary>
    ''' la table contenant la fiche affichée à l'écran
    ''' </summary>
    Private m_fiche As DataTable
    ''' <summary>
    ''' Le dataadapter associé à la fiche affichée à l'écran
    ''' </summary>
    Private m_dafiche As OleDb.OleDbDataAdapter
    ''' <summary>
    ''' L'écran vient d'être modifié
    ''' </summary>
    Private m_modifEC As Boolean = False
    ''' <summary>
    ''' True lorsque l'on a demandé le Lexique
    ''' </summary>
    Private m_lexique As Boolean = False
    ''' <summary>
    ''' Appelée lors de la création de la form, avec en param le nom du patient à afficher
    ''' </summary>
    ''' <param name="NomPatient">Le nom du patient à afficher</param>
    Public Sub New(ByVal NomPatient As String)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        m_nomEC = NomPatient

    End Sub

    ''' <summary>
    ''' Moving focus first commits any entry in progress, which can set m_modifEC before it is
    ''' tested.
    ''' </summary>
    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick
        ' cette place le focus pour valider la saisie s'il y en avait une
        Me.ActiveControl = TabControl1
        If m_modifEC Then
            ' Answering anything other than Yes keeps the form open with its edits.
            If Confirmer("", "Titre00005", "", "Msg000001", MsgBoxStyle.YesNo + MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
            m_modifEC = False
        End If
        ' on ferme le fichier
        Me.Close()
    End Sub
    ''' <summary>
    ''' Lorsquel'utilisateur quitte le formulaire
    ''' </summary>
    Private Sub frmficheAdministrative_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim TPM As Integer

        ' Closing is refused while m_modifEC is True. Any path that calls Close must clear the
        ' flag first, as the exit button does after its confirmation and Enregistrement does after
        ' saving.
        If m_modifEC Then
            e.Cancel = True
            Exit Sub
        End If
        ' The notes font size is written to the parameters only when it differs from
        ' iEcran.TaillePoliceMemoFiche. The in-memory value is then updated so the next form
        ' starts with this size.
        TPM = CInt(tbTaillePolice.Text)
        If TPM <> iEcran.TaillePoliceMemoFiche Then
            SauverParametre(iUtilisateur.Base, "agfsys", "VAM", "POLMEMO", Int32.MinValue, TPM, Nothing, Nothing, Nothing)
            iEcran.TaillePoliceMemoFiche = TPM
        End If
    End Sub

    Private Sub frmficheAdministrative_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        InitialiserModele(ToolTip1, HelpProvider1, False, Nothing, Nothing)

        ' applique le look à la form et à ses enfants
        ChangerLook(Me, True, True, True)
        ' change la taille et la localisation de la form et de son controle de saisie
        ChangerTaille(Me, False, False)

        'la touche Esc retourne le ctrl associé
        Me.CancelButton = CtrlExit1.btnExit
        PositionnerTooltips()

        ChargerTaillePolice()
        DefinirHandler()
        ChargerPatients()
        AfficherPatient(eDirection.Idem)

        ' The designer sets error texts on these controls. Clearing them here keeps the error
        ' icons hidden until a real validation fails.
        ErrorProvider1.SetError(cNAISS, "")
        ErrorProvider1.SetError(cDERVIS, "")
        ErrorProvider1.SetError(cMUTU, "")
        ErrorProvider1.SetError(cBANQUE, "")
        'on place le focus sur la première zone
        Me.ActiveControl = cADR1

    End Sub

    ''' <summary>
    ''' Each composite control's own tooltip is copied onto its inner Saisie box, so hovering over
    ''' the input area shows the same text.
    ''' </summary>
    Private Sub PositionnerTooltips()

        ToolTip1.SetToolTip(cADR1.Saisie, ToolTip1.GetToolTip(cADR1))
        ToolTip1.SetToolTip(cADR2.Saisie, ToolTip1.GetToolTip(cADR2))
        ToolTip1.SetToolTip(cCP.Saisie, ToolTip1.GetToolTip(cCP))
        ToolTip1.SetToolTip(cVILLE.Saisie, ToolTip1.GetToolTip(cVILLE))
        ToolTip1.SetToolTip(cDERVIS.Saisie, ToolTip1.GetToolTip(cDERVIS))
        ToolTip1.SetToolTip(cTEL1.Saisie, ToolTip1.GetToolTip(cTEL1))
        ToolTip1.SetToolTip(cTEL2.Saisie, ToolTip1.GetToolTip(cTEL2))
        ToolTip1.SetToolTip(cPORT.Saisie, ToolTip1.GetToolTip(cPORT))
        ToolTip1.SetToolTip(cFAX.Saisie, ToolTip1.GetToolTip(cFAX))
        ToolTip1.SetToolTip(cNAISS.Saisie, ToolTip1.GetToolTip(cNAISS))
        ToolTip1.SetToolTip(cSECU.Saisie, ToolTip1.GetToolTip(cSECU))
        ToolTip1.SetToolTip(cMUTU.Saisie, ToolTip1.GetToolTip(cMUTU))
        ToolTip1.SetToolTip(cBANQUE.Saisie, ToolTip1.GetToolTip(cBANQUE))

    End Sub

    Private Sub ActiverBoutons()


        ' With no record in the list there is nowhere to move, and the save and delete buttons
        ' stay disabled until entry begins.
        If m_indexliste = -1 Then
            CtrlFirstPreviousNextLast1.Enabled = False
            CtrlDeuxBoutons1.agBouton1Actif = False
            CtrlDeuxBoutons1.agBouton2Actif = False
        Else
            CtrlFirstPreviousNextLast1.agFirstActive = (m_indexliste <> 0)
            CtrlFirstPreviousNextLast1.agPreviousActive = (m_indexliste <> 0)
            ' On the last row of the view, Next and Last are disabled, just as First and Previous
            ' are on row 0.
            CtrlFirstPreviousNextLast1.agNextActive = (m_indexliste <> m_listefiches.Rows.Count - 1)
            CtrlFirstPreviousNextLast1.agLastActive = (m_indexliste <> m_listefiches.Rows.Count - 1)

            ' Save stays disabled after loading. ALL_agSaisieCommencee enables it once an edit
            ' starts and no error is shown.
            CtrlDeuxBoutons1.agBouton1Actif = False
            CtrlDeuxBoutons1.agBouton2Actif = True
        End If

        CtrlPreviewPrint1.agPreviewActif = (m_indexliste <> -1)
        CtrlPreviewPrint1.agPrintActif = (m_indexliste <> -1)

    End Sub

#End Region

#Region "chargements des fiches"
    ''' <summary>
    ''' Permet d'afficher le patient qui précède, qui succède m_nomEC dans la liste des noms
    ''' </summary>
    Public Enum eDirection
        ''' <summary>
        ''' Haut and Bas also step the font size in ChangerTaillePolice. For Debut and Fin only the
        ''' case matters, not the numeric value.
        ''' </summary>
        Debut = -99
        Haut = -1
        Idem = 0
        Bas = +1
        Fin = 99
    End Enum
    ''' <summary>
    ''' affiche la fiche du patient qui précède, qui succède m_nomEC ou restant identique selon direction
    ''' </summary>
    ''' <param name="direction">Direction de la recherche</param>
    Private Sub AfficherPatient(ByVal direction As eDirection)

        ' An index of -1 means m_nomEC has no record. The adapter and its command builder are
        ' still prepared, so Enregistrement can add a new row for this name and insert it. The
        ' fields keep their designer defaults.
        If m_indexliste = -1 Then
            lblNom.Text = m_nomEC
            m_dafiche = New OleDb.OleDbDataAdapter("select * from AGFADM where ID = 0", iUtilisateur.Base)
            Dim cb As New OleDb.OleDbCommandBuilder(m_dafiche)
            m_fiche = New DataTable
            m_dafiche.Fill(m_fiche)
        Else
            ' Pending edits are saved only if the user says Yes. Otherwise the values loaded below
            ' overwrite them.
            If m_modifEC Then
                If Confirmer("", "Titre00030", "", "Msg000021", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then Enregistrement()
            End If

            Select Case direction
                Case eDirection.Debut
                    m_indexliste = 0
                Case eDirection.Haut
                    If m_indexliste > 0 Then m_indexliste -= 1
                Case eDirection.Bas
                    If m_indexliste < m_listefiches.Rows.Count - 1 Then m_indexliste += 1
                Case eDirection.Fin
                    m_indexliste = m_listefiches.Rows.Count - 1
                Case eDirection.Idem
                    ' The index is a position in DefaultView, which is sorted by NOM, and not in
                    ' Rows. Every read of the list must go through DefaultView for the index to
                    ' match.
                    m_indexliste = m_listefiches.DefaultView.Find(m_nomEC)
            End Select

            ' m_nomEC follows the record being shown, so Idem and later saves refer to the name
            ' now displayed.
            m_nomEC = m_listefiches.DefaultView.Item(m_indexliste)("NOM")
            lblNom.Text = m_nomEC
            m_dafiche = New OleDb.OleDbDataAdapter("select * from AGFADM where ID = ?", iUtilisateur.Base)
            m_dafiche.SelectCommand.Parameters.AddWithValue("ID", m_listefiches.DefaultView.Item(m_indexliste)("ID"))
            Dim cb As New OleDb.OleDbCommandBuilder(m_dafiche)
            m_fiche = New DataTable
            m_dafiche.Fill(m_fiche)
            ' These String casts need non-null column values, whereas the date columns are passed
            ' on as Object.
            cADR1.agValue = CType(m_fiche.Rows(0)("ADR1"), String)
            cADR2.agValue = CType(m_fiche.Rows(0)("ADR2"), String)
            cCP.agValue = CType(m_fiche.Rows(0)("CP"), String)
            cVILLE.agValue = CType(m_fiche.Rows(0)("VILLE"), String)
            cDERVIS.agDateValue = m_fiche.Rows(0)("DERVIS")
            cTEL1.agValue = CType(m_fiche.Rows(0)("TEL1"), String)
            cTEL2.agValue = CType(m_fiche.Rows(0)("TEL2"), String)
            cPORT.agValue = CType(m_fiche.Rows(0)("PORT"), String)
            cFAX.agValue = CType(m_fiche.Rows(0)("FAX"), String)
            cNAISS.agDateValue = m_fiche.Rows(0)("NAISS")
            cSECU.agValue = CType(m_fiche.Rows(0)("SECU"), String)
            cMUTU.agValue = CType(m_fiche.Rows(0)("MUTU"), String)
            ' An empty code must not keep the label of the previous record.
            If cMUTU.agValue = "" Then cMUTU.agLibelle = "" 'on remet le libellé à vide aussi
            cBANQUE.agValue = CType(m_fiche.Rows(0)("BANQUE"), String)
            cRECTO.Text = CType(m_fiche.Rows(0)("RECTO"), String)
            cVERSO.Text = CType(m_fiche.Rows(0)("VERSO"), String)
        End If

        ' cette place le focus pour valider la saisie s'il y en avait une
        Me.ActiveControl = TabControl1
        m_modifEC = False
        ActiverBoutons()

    End Sub
    ''' <summary>
    ''' Charge les noms des patients qui ont une fiche administrative;
    ''' </summary>
    Private Sub ChargerPatients()

        Dim da As New OleDb.OleDbDataAdapter("select ID, NOM from AGFADM order by NOM", iUtilisateur.Base)
        da.Fill(m_listefiches)
        ' Find depends on this sort. It returns -1 when the name is absent, and that value drives
        ' the new-record mode in AfficherPatient and ActiverBoutons.
        m_listefiches.DefaultView.Sort = "NOM"
        m_indexliste = m_listefiches.DefaultView.Find(m_nomEC)

    End Sub

    ''' <summary>
    ''' Each child control has its own ToolTip1, so the help toggle has to reach each of them as
    ''' well as the form's own.
    ''' </summary>
    Private Sub frmTotaux_agTooltipActivationChange(ByVal Etat As Boolean) Handles Me.agTooltipActivationChange
        'All boutons
        With CtrlExit1
            .ToolTip1.Active = Etat
        End With
        With CtrlFirstPreviousNextLast1
            .ToolTip1.Active = Etat
        End With
        With CtrlPreviewPrint1
            .ToolTip1.Active = Etat
        End With
        With CtrlDeuxBoutons1
            .ToolTip1.Active = Etat
        End With
        'All contrôles
        cMUTU.ToolTip1.Active = Etat
        cBANQUE.ToolTip1.Active = Etat
        ToolTip1.Active = Etat

    End Sub

#End Region


#Region "Validation : Suppression ou enregistrement"
    ''' <summary>
    ''' The steps run in order. Focus is moved to commit the field being typed, DoEvents lets the
    ''' resulting validation run, the four checked controls are verified explicitly, and only then
    ''' are errors read from ErrorProvider1.
    ''' </summary>
    Private Sub CtrlDeuxBoutons1_agBouton1Click() Handles CtrlDeuxBoutons1.agBouton1Click

        ' cette place le focus pour valider la saisie s'il y en avait une
        Me.ActiveControl = cADR1.Saisie
        'Force la vérification des dates au cas où la date de saisie n'aurait pas
        'été contrôlée par le focus dû à un changement de tab ou au clic sur le bouton
        Application.DoEvents()
        ' Forcing the check covers a date that never lost focus, for example when the user
        ' switched tabs or clicked the button directly.
        cDERVIS.agVerifierSaisie(True, True)
        cNAISS.agVerifierSaisie(True, True)
        cMUTU.agVerifierSaisie(True, True)
        cBANQUE.agVerifierSaisie(True, True)
        ' for m les traitements. 
        Application.DoEvents()

        ' on vérifie qu'il n'y a pas d'erreur dans la form
        If EnErreur(Me, Me.ErrorProvider1) Then
            MessageErreur("Titre00041", "Err00004", "", "", Nothing, Nothing) 'message generique erreur
            ' on a besoin de remettre sous commande le premier bouton et la possibilité si on est en mode modif
            ALL_agSaisieCommencee()
        Else

            ' Enregistrement clears m_modifEC, which FormClosing requires before Close can
            ' succeed.
            Enregistrement()

            ' les données ramenées n'ont pas eu d'erreurs,
            ' donc fermeture du formulaire
            Me.Close()
        End If

    End Sub

    Private Sub CtrlDeuxBoutons1_agBouton2Click() Handles CtrlDeuxBoutons1.agBouton2Click

        ' cette place le focus pour valider la saisie s'il y en avait une
        Me.ActiveControl = TabControl1
        ' The form closes only when Suppression reports a deletion.
        If Suppression() Then Me.Close()

    End Sub

    Private Sub Enregistrement()
        Dim Dr As DataRow


        ''créer la nouvelle entrée:
        If m_fiche.Rows.Count = 0 Then
            ' On a new row only NOM is set from m_nomEC. On an existing row NOM is left unchanged.
            Dr = m_fiche.NewRow
            m_fiche.Rows.Add(Dr)
            '>metrre à jour la clé de recherche
            Dr("NOM") = m_nomEC
        Else
            Dr = m_fiche.Rows(0)

        End If

        Dr("ADR1") = cADR1.agValue
        Dr("ADR2") = cADR2.agValue
        Dr("CP") = cCP.agValue
        Dr("VILLE") = cVILLE.agValue
        Dr("DERVIS") = cDERVIS.agDateValue
        Dr("TEL1") = cTEL1.agValue
        Dr("TEL2") = cTEL2.agValue
        Dr("PORT") = cPORT.agValue
        Dr("FAX") = cFAX.agValue
        Dr("NAISS") = cNAISS.agDateValue
        Dr("SECU") = cSECU.agValue
        Dr("MUTU") = cMUTU.agValue
        Dr("BANQUE") = cBANQUE.agValue
        Dr("RECTO") = cRECTO.Text
        Dr("VERSO") = cVERSO.Text
        ' A failed Update is reported here and m_modifEC stays set, so the form keeps these
        ' edits and stays open.
        Try
            m_dafiche.Update(m_fiche)
        Catch ex As Exception
            AfficherException(ex, "", "")
            Exit Sub
        End Try
        m_modifEC = False

    End Sub

    ''' <summary>
    ''' Supprime une fiche administrative
    ''' </summary>
    ''' <returns>True si l'enregistrement a été détruit</returns>
    Private Function Suppression() As Boolean
        Dim Reponse As String
        Dim Msg As MsgBoxResult

        ' confirmer la suppression
        If m_fiche.Rows.Count > 0 Then
            ' "%1" in the message text is replaced by the patient's name.
            Reponse = LireChaine("Msg000020", False)
            Reponse = Reponse.Replace("%1", m_nomEC)
            Msg = Confirmer("", "Titre00029", Reponse, "", MsgBoxStyle.YesNo + MsgBoxStyle.Critical)
            ' The function returns True once the user confirms and Update succeeds. It
            ' returns False when there is no row, the user declines or Update raises.
            If Msg = MsgBoxResult.Yes Then
                m_fiche.Rows(0).Delete()
                Try
                    m_dafiche.Update(m_fiche)
                Catch ex As Exception
                    AfficherException(ex, "", "")
                    m_fiche.Rows(0).RejectChanges()
                    Return False
                End Try
                Return True
            End If
        End If
    End Function
#End Region

#Region "Impression"

    ''' <summary>
    ''' ElLanceles aperçus et impression via ReportViewer
    ''' </summary>
    ''' <param name="mode">Previsualisation ou impression</param>
    Private Sub ApercuEtImpression(ByVal mode As eModeImpression)
        Dim objEditionPatient As Report.frmEditionPatient

        ' The report is built from m_fiche, which receives the screen values only through
        ' Enregistrement. Declining the save therefore prints the stored data, or an empty table
        ' for a new patient.
        If m_fiche.Rows.Count = 0 Or m_modifEC Then
            If Confirmer("", "Titre00030", "", "Msg000021", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then Enregistrement()
        End If

        Try
            objEditionPatient = New Report.frmEditionPatient(mode, Me, m_fiche)
            ' NoRecord lets the report form refuse to open when it has nothing to show.
            If Not objEditionPatient.NoRecord Then objEditionPatient.ShowDialog()
            objEditionPatient.Dispose()
        Catch ex As Exception
            AfficherException(ex, "", "")
        End Try

        'on replace le focus dans le formulaire et sur le Tab de saisie
        Me.ActiveControl = TabControl1
    End Sub
    Private Sub PrevisualiserToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrevisualiserToolStripMenuItem.Click
        ApercuEtImpression(eModeImpression.Apercu)
    End Sub

    Private Sub Previsualiser2ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Previsualiser2ToolStripMenuItem.Click
        ApercuEtImpression(eModeImpression.Apercu)
    End Sub

    Private Sub ImprimerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImprimerToolStripMenuItem.Click
        ApercuEtImpression(eModeImpression.Impression)
    End Sub

    Private Sub Imprimer2ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Imprimer2ToolStripMenuItem.Click
        ApercuEtImpression(eModeImpression.Impression)
    End Sub

#End Region

#Region "Changement de la Police de caractères pour le Verso"

    ''' <summary>
    ''' Charge une liste qui sert à changer la police des caractères par le haut par le bas
    ''' </summary>
    Private Sub ChargerTaillePolice()
        ' The list runs downward from 72 to 8 in steps of 2, so it holds 33 sizes and index 0 is
        ' the largest. Moving the index down the list (Haut) therefore gives a bigger font.
        Dim i As Integer
        i = 72
        Do
            m_taillepolice.Add(i)
            i = i - 2
        Loop Until i < 8
        'la police de la zoned de saise prend la taille 
        tbTaillePolice.Text = CStr(IIf(iEcran.TaillePoliceMemoFiche >= 8, iEcran.TaillePoliceMemoFiche, 10))
        ChangerTaillePolice(eDirection.Idem)

    End Sub
    ''' <summary>
    ''' Change la taille de la police affichée dans la Zonetext du document
    ''' </summary>
    Private Sub ChangerTaillePolice(ByVal direction As eDirection)
        Dim t As Single
        Dim TPMC As Integer ''Taille de Police Memo dans le Controle
        Dim f As Font

        If direction <> eDirection.Idem Then
            TPMC = CInt(tbTaillePolice.Text)
            ' A size that is not in the list, such as an odd number or anything outside 8 to 72,
            ' gives -1 and leaves the font unchanged. At either end of the list the size stays
            ' where it is.
            Dim index As Integer = m_taillepolice.IndexOf(TPMC)

            If index >= 0 Then
                If direction = eDirection.Haut Then
                    index -= 1
                    If index >= 0 Then
                        tbTaillePolice.Text = CStr(m_taillepolice(index))
                    End If
                Else
                    index += 1
                    If index <= (m_taillepolice.Count - 1) Then
                        tbTaillePolice.Text = CStr(m_taillepolice(index))
                    End If
                End If
            End If
        End If

        ' With Idem the size stored in tbTaillePolice is simply reapplied to cVERSO. Only cVERSO
        ' takes this font, and cRECTO keeps its own.
        t = CSng(tbTaillePolice.Text)
        f = New Font(cVERSO.Font.Name, t, FontStyle.Regular)
        cVERSO.Font = f

    End Sub

#End Region

#Region "Controles de la taille de la police"

    ''' <summary>
    ''' Lorsque la touche Ctrl est enfoncée et que le focus est dans aucun autre ctrl que les textbox RECTO et VERSO
    ''' et que le focus  n'est pas le datectrl, on revient sur le TabControl1
    ''' </summary>
    Private Sub TabControl1_KeyDown(sender As Object, e As KeyEventArgs) Handles TabControl1.KeyDown
        If e.Control = True And TypeOf Me.ActiveControl IsNot ctrlListe And Me.ActiveControl IsNot cRECTO _
        And Me.ActiveControl IsNot cVERSO And Me.ActiveControl IsNot cNAISS And Me.ActiveControl IsNot cDERVIS Then
            Me.ActiveControl = TabControl1
        End If

    End Sub
    ''' <summary>
    ''' Affiche ou non la barre de défilement lorsque l'on change de tabulation.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        ' The size controls are shown only on the VERSO tab (index 1), since the size applies to
        ' cVERSO alone.
        lblTaillePolice.Visible = (TabControl1.SelectedIndex = 1)
        tbTaillePolice.Visible = (TabControl1.SelectedIndex = 1)
        vsbTaillePolice.Visible = (TabControl1.SelectedIndex = 1)

    End Sub
    ''' <summary>
    ''' Réagit à la VScrollBar dont la valeur par défaut est 0
    ''' Si la valeur descend en dessous de 0 alors la taille de police diminue et inverse pour augmenter
    ''' </summary>
    Private Sub VScrollBar1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles vsbTaillePolice.Scroll

        ' The scrollbar's Value is ignored and only the arrow clicks count. The upper arrow
        ' (SmallDecrement) maps to Haut, which means a larger font.
        If e.Type = ScrollEventType.SmallDecrement Then
            ChangerTaillePolice(eDirection.Haut)
        ElseIf e.Type = ScrollEventType.SmallIncrement Then
            ChangerTaillePolice(eDirection.Bas)
        End If
        ' cette place le focus pour valider la saisie s'il y en avait une
        Me.ActiveControl = TabControl1

    End Sub
    ''' <summary>
    ''' Capte les touches Up et Down du Clavier pour changer la taille de police par le Haut ou par le Bas
    ''' </summary>
    Private Sub tbTaillePolice_KeyDown(sender As Object, e As KeyEventArgs) Handles tbTaillePolice.KeyDown
        ' Up and PageUp make the font larger and Down and PageDown make it smaller, because the
        ' size list runs in descending order.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.PageUp Then
            ChangerTaillePolice(eDirection.Haut)
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.PageDown Then
            ChangerTaillePolice(eDirection.Bas)
        End If

    End Sub

#End Region

#Region "Déplacements dans la liste"
    Private Sub CtrlFirstPreviousNextLast1_agClickFirst() Handles CtrlFirstPreviousNextLast1.agClickFirst
        AfficherPatient(eDirection.Debut)
    End Sub

    Private Sub CtrlFirstPreviousNextLast1_agClickLast() Handles CtrlFirstPreviousNextLast1.agClickLast
        AfficherPatient(eDirection.Fin)
    End Sub

    Private Sub CtrlFirstPreviousNextLast1_agClickNext() Handles CtrlFirstPreviousNextLast1.agClickNext
        AfficherPatient(eDirection.Bas)
    End Sub

    Private Sub CtrlFirstPreviousNextLast1_agClickPrevious() Handles CtrlFirstPreviousNextLast1.agClickPrevious
        AfficherPatient(eDirection.Haut)
    End Sub

#End Region

#Region "La saisie a commencée"

    ''' <summary>
    ''' DoEvents lets pending validation update ErrorProvider1 before the save button is enabled
    ''' from its state.
    ''' </summary>
    Private Sub ALL_agSaisieCommencee()
        m_modifEC = True
        Application.DoEvents()
        CtrlDeuxBoutons1.agBouton1Actif = (Not EnErreur(Me, Me.ErrorProvider1))
        CtrlPreviewPrint1.agPreviewActif = (m_indexliste <> -1)
        CtrlPreviewPrint1.agPrintActif = (m_indexliste <> -1)
    End Sub

    ''' <summary>
    ''' cMUTU and cBANQUE are not listed here; they mark a change through ValeurModifiee in their
    ''' agSaisieTerminee handlers. cRECTO and cVERSO mark one through TextChanged.
    ''' </summary>
    Private Sub DefinirHandler()
        AddHandler cADR1.agSaisieCommencee, AddressOf ALL_agSaisieCommencee
        AddHandler cADR2.agSaisieCommencee, AddressOf ALL_agSaisieCommencee
        AddHandler cCP.agSaisieCommencee, AddressOf ALL_agSaisieCommencee
        AddHandler cVILLE.agSaisieCommencee, AddressOf ALL_agSaisieCommencee
        AddHandler cDERVIS.agSaisieCommencee, AddressOf ALL_agSaisieCommencee
        AddHandler cTEL1.agSaisieCommencee, AddressOf ALL_agSaisieCommencee
        AddHandler cTEL2.agSaisieCommencee, AddressOf ALL_agSaisieCommencee
        AddHandler cPORT.agSaisieCommencee, AddressOf ALL_agSaisieCommencee
        AddHandler cFAX.agSaisieCommencee, AddressOf ALL_agSaisieCommencee
        AddHandler cNAISS.agSaisieCommencee, AddressOf ALL_agSaisieCommencee
        AddHandler cSECU.agSaisieCommencee, AddressOf ALL_agSaisieCommencee

    End Sub

    Private Sub cMUTU_agSaisieTerminee(Ctrl As Control, Erreur As String, ValeurModifiee As Boolean) Handles cMUTU.agSaisieTerminee
        ' Static keeps the previous error message per form instance and per control, so Erreur can
        ' compare the old message with the new one.
        Static Erreurprec As String = ""

        Kernel.OutilsEcran.Erreur(Erreur, Erreurprec, ErrorProvider1, Ctrl)
        If ValeurModifiee Then ALL_agSaisieCommencee()
        Erreurprec = Erreur
        If cMUTU.agValue = "" Then cMUTU.agLibelle = ""

    End Sub


    Private Sub cDERVIS_agSaisieTerminee(Ctrl As Control, Erreur As String, ValeurModifiee As Boolean) Handles cDERVIS.agSaisieTerminee
        Static Erreurprec As String = ""
        Kernel.OutilsEcran.Erreur(Erreur, Erreurprec, ErrorProvider1, Ctrl)
        If ValeurModifiee Then ALL_agSaisieCommencee()
        Erreurprec = Erreur

    End Sub

    Private Sub cNAISS_agSaisieTerminee(Ctrl As Control, Erreur As String, ValeurModifiee As Boolean) Handles cNAISS.agSaisieTerminee
        Static Erreurprec As String = ""

        Kernel.OutilsEcran.Erreur(Erreur, Erreurprec, ErrorProvider1, Ctrl)
        If ValeurModifiee Then ALL_agSaisieCommencee()
        Erreurprec = Erreur

    End Sub

    Private Sub cBANQUE_agSaisieTerminee(Ctrl As Control, Erreur As String, ValeurModifiee As Boolean) Handles cBANQUE.agSaisieTerminee
        Static Erreurprec As String = ""
        ' A bank code that resolves to the unknown-bank label is reported as an error even when
        ' the control raised none.
        If cBANQUE.agLibelle = LireChaine("LibBanqueInconnue", False) Then Erreur = LireChaine("Err00013", False)
        Kernel.OutilsEcran.Erreur(Erreur, Erreurprec, ErrorProvider1, Ctrl)
        If ValeurModifiee Then ALL_agSaisieCommencee()
        Erreurprec = Erreur

    End Sub

#End Region

#Region "KeyDown KeyPress FormClosing si les champs ont été modifiés"

    ''' <summary>
    ''' KeyPreview is True, so these keys reach the form before the focused control. Ctrl-Home,
    ''' PageUp, PageDown and End move through the list, and Alt-R or Alt-V opens a notes box with
    ''' the caret at the end.
    ''' </summary>
    Private Sub frmficheAdministrative_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        'pour contourner la commande de déclenchement de la fiche administrative par Ctrl-A lorsqu'un patient est sélectionné
        If Me.ActiveControl.Name.ToLower <> "crecto" And Me.ActiveControl.Name.ToLower <> "cverso" Then TraiterKeyDown(sender, e)

        'Déplacements dans la liste des noms
        If e.Control = True And e.KeyCode = Keys.Home Then
            AfficherPatient(eDirection.Debut)
            e.Handled = True
        ElseIf e.Control = True And e.KeyCode = Keys.PageUp Then
            AfficherPatient(eDirection.Haut)
            e.Handled = True
        ElseIf e.Control = True And e.KeyCode = Keys.PageDown Then
            AfficherPatient(eDirection.Bas)
            e.Handled = True
        ElseIf e.Control = True And e.KeyCode = Keys.End Then
            AfficherPatient(eDirection.Fin)
            e.Handled = True
        End If

        If e.Alt = True Then
            If e.KeyCode = Keys.R Then
                TabControl1.SelectedTab = TabControl1.TabPages(0)
                Me.ActiveControl = cRECTO
                cRECTO.SelectionStart = cRECTO.Text.Length
            End If
            If e.KeyCode = Keys.V Then
                TabControl1.SelectedTab = TabControl1.TabPages(1)
                Me.ActiveControl = cVERSO
                cVERSO.SelectionStart = cVERSO.Text.Length
            End If
        End If

    End Sub


    ''' <summary>
    ''' Lengths 21 and 18 are exactly the two spaced forms built in cSECU_agSaisieTerminee. Only
    ''' those are stripped back to the bare 15 or 13 characters for editing, and any other length is
    ''' left as typed.
    ''' </summary>
    Private Sub cSECU_agGotFocus() Handles cSECU.agGotFocus
        ' enlève les espaces dans le numéro de sécurité sociale pour pouvoir modifier
        If cSECU.agValue.Length = 21 Or cSECU.agValue.Length = 18 Then
            ' The loop repeats until agValue holds no space at all.
            Do
                cSECU.agValue = cSECU.agValue.Replace(" ", "")
            Loop While cSECU.agValue.Contains(" ")
        End If

    End Sub


    Private Sub cSECU_agSaisieTerminee(Ctrl As Control, Erreur As String, ValeurModifiee As Boolean) Handles cSECU.agSaisieTerminee

        Dim s As String = ""
        Dim t As String = cSECU.agValue

        ' The 13- or 15-character entry is spaced in groups of 1-2-2-2-3-3 and then an optional 2.
        ' For example, "1234567890123" becomes "1 23 45 67 890 123", which is 18 characters, and a
        ' 15-character entry becomes 21 characters, the designer's agMaxChar.
        If t.Length = 13 Or t.Length = 15 Then
            s = s & t.Substring(0, 1)
            s = s & " "
            s = s & t.Substring(1, 2)
            s = s & " "
            s = s & t.Substring(3, 2)
            s = s & " "
            s = s & t.Substring(5, 2)
            s = s & " "
            s = s & t.Substring(7, 3)
            s = s & " "
            s = s & t.Substring(10, 3)
            If t.Length = 15 Then
                s = s & " "
                s = s & t.Substring(13, 2)
            End If
            cSECU.agValue = s
        End If
        t = Nothing

    End Sub

    Private Sub frmficheAdministrative_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If Me.ActiveControl.Name.ToLower <> "crecto" And Me.ActiveControl.Name.ToLower <> "cverso" Then TraiterKeyPress(sender, e)
    End Sub

#End Region

#Region "Appel du Lexique"

    ''' <summary>
    ''' Bounds are inclusive. For "abc def" with the caret at index 5, deb is 4 and fin is 6, so the
    ''' word passed on is "def". With empty text, fin is -1 and the word is "".
    ''' </summary>
    Private Sub AppelLexique(ControleAssocie As TextBox)
        Dim deb As Integer
        Dim fin As Integer
        deb = IndexDebutSelection(ControleAssocie)
        fin = IndexFinSelection(ControleAssocie)
        Dim lex As New frmLexique(450, ControleAssocie.Text.Substring(deb, fin - deb + 1), frmLexique.eMode.ChoixDansListe, ControleAssocie)
        '>pour développer avec le clic droit, il faut qu l'utilisateur ait donné un focus préalable sur le champ à étendre....
        AddHandler lex.SelectionValeur, AddressOf SelectionValeurLexique
        lex.ShowDialog()
        lex.Dispose()

    End Sub
    ''' <summary>
    ''' Traite l'extension du champ par remplacement ou ajout des caractères
    ''' </summary>
    ''' <param name="valeur">La valeur choisie dans le Lexique. Dans le cas d'un TextArea, il peut s'agir d'un ajout à traiter</param>
    ''' <param name="ControleAssocie">le controle passé à l'affichage et récupéré à cet endroit</param>
    Private Sub SelectionValeurLexique(valeur As String, ControleAssocie As Control)

        If TypeOf ControleAssocie Is TextBox Then
            Dim t As TextBox = DirectCast(ControleAssocie, TextBox)
            Dim deb As Integer = IndexDebutSelection(t)
            Dim fin As Integer = IndexFinSelection(t)
            Dim ChercherEspace As Boolean = False
            'pour agréger l'extension au mot précédent, s'il y a un espace juste avant le pointeur:
            If t.SelectionStart > 0 And t.SelectionStart <> t.Text.Length And t.SelectionLength = 0 Then
                If t.Text.Substring(t.SelectionStart - 1, 1) = " " Then ChercherEspace = True
            End If
            If Not ChercherEspace Then
                t.SelectionStart = deb
                t.SelectionLength = fin - deb + 1
                t.SelectedText = valeur
            Else
                t.SelectedText = valeur & " " 'on insère juste avant le point d'insertion
            End If
        End If

    End Sub
    ''' <summary>
    ''' trouve la position du début du mot à compléter ou remplacer dans la textBox'es 
    ''' </summary>
    Private Function IndexDebutSelection(tb As TextBox) As Integer
        Dim i As Integer = 0
        Dim s As String = ""
        With tb
            ' A non-empty selection is used as it is and is not widened to whole words.
            If .Text.Substring(.SelectionStart, .SelectionLength) <> "" Then Return .SelectionStart
            i = .SelectionStart - 1
            While i >= 0
                s = .Text.Substring(i, 1)
                ' A space, CR or LF ends the backward scan, and reaching the start of the text
                ' gives 0.
                If s = " " Or s = vbCr Or s = vbLf Then Return i + 1
                i -= 1
            End While
        End With
        Return 0
    End Function
    ''' <summary>
    ''' Trouve la position de fin du mot à compléter ou remplacer dans la textbox
    ''' </summary>
    Private Function IndexFinSelection(tb As TextBox) As Integer
        Dim i As Integer = 0
        Dim s As String = ""
        With tb
            If tb.Text.Substring(.SelectionStart, .SelectionLength) <> "" Then Return tb.SelectionStart + tb.SelectionLength - 1
            For i = .SelectionStart To tb.Text.Length - 1
                s = tb.Text.Substring(i, 1)
                ' The end is the character before the separator. Reaching the end of the text
                ' gives Length - 1.
                If s = " " Or s = vbCr Or s = vbLf Then Return i - 1
            Next
        End With
        Return tb.Text.Length - 1
    End Function

    Private Sub cRECTO_MouseDown(sender As Object, e As MouseEventArgs) Handles cRECTO.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If cRECTO.SelectionLength = 0 Then
                ' A right-click with no selection moves the caret to the clicked character, so the
                ' lexicon works on the word under the mouse.
                cRECTO.SelectionStart = cRECTO.GetCharIndexFromPosition(e.Location)
                cRECTO.SelectionLength = 0
                ' ajuster au delà des espaces de fin de phrase ou d'un signe de ponctuation
                If cRECTO.SelectionStart = cRECTO.Text.Length - 1 Then
                    Dim s As String = cRECTO.Text.Substring(cRECTO.SelectionStart, 1)
                    If s = " " Or s = ":" Or s = ";" Then cRECTO.SelectionStart = cRECTO.Text.Length
                End If
            End If
            AppelLexique(cRECTO)
        End If

    End Sub

    Private Sub cRECTO_KeyDown(sender As Object, e As KeyEventArgs) Handles cRECTO.KeyDown
        'Déclenche le lexique lorsque Ctrl-KeyEnter est pressé
        If e.Control = True And e.KeyCode = 13 Then
            'on calcule maintenant pour ne pas subir l'augmentation du champ par le caractère d'insertion
            e.SuppressKeyPress = True
            e.Handled = True
            ' The lexicon is opened on KeyUp and not here. Suppressing the key press keeps Enter
            ' from adding a line break that would shift the word bounds. The flag is shared by
            ' cRECTO and cVERSO.
            m_lexique = True
        End If
    End Sub

    Private Sub cRECTO_KeyUp(sender As Object, e As KeyEventArgs) Handles cRECTO.KeyUp
        If m_lexique Then
            m_lexique = False
            AppelLexique(cRECTO)
        End If
    End Sub

    Private Sub cVERSO_MouseDown(sender As Object, e As MouseEventArgs) Handles cVERSO.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If cVERSO.SelectionLength = 0 Then
                cVERSO.SelectionStart = cVERSO.GetCharIndexFromPosition(e.Location)
                cVERSO.SelectionLength = 0
                ' ajuster au delà des espaces de fin de phrase ou d'un signe de ponctuation
                If cVERSO.SelectionStart = cVERSO.Text.Length - 1 Then
                    Dim s As String = cVERSO.Text.Substring(cVERSO.SelectionStart, 1)
                    If s = " " Or s = ":" Or s = ";" Then cVERSO.SelectionStart = cVERSO.Text.Length
                End If
            End If
            AppelLexique(cVERSO)
        End If

    End Sub

    Private Sub cVERSO_KeyDown(sender As Object, e As KeyEventArgs) Handles cVERSO.KeyDown
        'Déclenche le lexique lorsque Ctrl-KeyEnter est pressé
        If e.Control = True And e.KeyCode = 13 Then
            'on calcule maintenant pour ne pas subir l'augmentation du champ par le caractère d'insertion
            e.SuppressKeyPress = True
            e.Handled = True
            m_lexique = True
        End If
    End Sub

    Private Sub cVERSO_KeyUp(sender As Object, e As KeyEventArgs) Handles cVERSO.KeyUp
        If m_lexique Then
            m_lexique = False
            AppelLexique(cVERSO)
        End If

    End Sub

    ''' <summary>
    ''' Every text change, including those made while a record is loaded, marks the form as
    ''' modified. AfficherPatient clears the flag after loading.
    ''' </summary>
    Private Sub cRECTO_TextChanged(sender As Object, e As EventArgs) Handles cRECTO.TextChanged
        ALL_agSaisieCommencee()
    End Sub

    Private Sub cVERSO_TextChanged(sender As Object, e As EventArgs) Handles cVERSO.TextChanged
        ALL_agSaisieCommencee()
    End Sub

#End Region

    Private Sub Raccourcis_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Raccourcis.Opening
        ' The menu never opens, so its items act only through their shortcut keys: Ctrl-P, F6,
        ' Ctrl-I and F7.
        e.Cancel = True
    End Sub

    Private Sub PremierToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PremierToolStripMenuItem.Click

    End Sub

    Private Sub CtrlPreviewPrint1_agPreviewClick() Handles CtrlPreviewPrint1.agPreviewClick
        ApercuEtImpression(eModeImpression.Apercu)

    End Sub

    Private Sub CtrlPreviewPrint1_agPrintClick() Handles CtrlPreviewPrint1.agPrintClick
        ApercuEtImpression(eModeImpression.Impression)

    End Sub

End Class
