' Lets the user look up a treasury account by its code, edit its label, nomenclature account
' number and amount, and step through the other accounts. At load, the agfsys rows with CLE 'MOD'
' (except code '8') are read into a DataTable sorted by CODE. The adapter's command builder lets
' edited rows be written back with Update. m_etatsaisie and m_saisieEC decide which controls are
' enabled and whether leaving, moving or closing asks for confirmation, while m_indextable points
' at the shown row. Each field is checked as its entry ends, and all fields are checked again
' before a save, which either returns to the start state and reloads the table or keeps the record
' when called during navigation.
Imports Valreren.Kernel.Params
Imports Valreren.Kernel.Outils
Imports Valreren.Kernel.OutilsBD
Imports Valreren.Kernel.OutilsEcran
Imports Valreren.Kernel.OutilsCompta
Imports Valreren.Kernel.Ressources

Public Class frmCompteTresorerie
    Inherits Valreren.Skin1.modTooltipAide

    ''' <summary>
    ''' Edit state: NonCommencee while only the code can be typed, Modification once a code was
    ''' accepted; ActiverControlesSelonEtat is called after each change so the controls follow it.
    ''' </summary>
    Private m_etatsaisie As eEtatSaisie = eEtatSaisie.NonCommencee 'qq soit l'état, voir énumération
    ''' <summary>
    ''' Set true by any changed field once editing started, reset by Annuler, an accepted code or a
    ''' move to another record; while true, Exit and navigation ask before dropping the changes.
    ''' </summary>
    Private m_saisieEC As Boolean = False                         'saisie en cours non enregistrée
    Private m_noreglement As Boolean = False
    ''' <summary>
    ''' Kept for the life of the form so Enregistrer can send row changes with the commands its
    ''' builder produced in ChargerTable.
    ''' </summary>
    Private m_da As OleDb.OleDbDataAdapter
    Private m_dt As DataTable
    ''' <summary>
    ''' Index in m_dt.Rows of the shown account, -1 when none; it stays within 0..Rows.Count-1 only
    ''' because the navigation buttons and shortcuts are turned off at the ends.
    ''' </summary>
    Private m_indextable As Integer 'position de l'enr en cours dans la table
    ''' <summary>
    ''' VALEUR of the shown row, 0 when none; per the code's own comments a non-zero value marks an
    ''' account tied to a predefined settlement, which locks the amount and selects lblINFO2.
    ''' </summary>
    Private m_valeur As Integer = 0
    ''' <summary>
    ''' Debut and Fin jump to the first or last row, Haut and Bas move by one, Idem redisplays the
    ''' same row; the numbers serve only as Select Case labels.
    ''' </summary>
    Enum eDirection                 'sens du déplacement entre enregistrements
        Debut = -99
        Haut = -1
        Idem = 0
        Bas = 1
        Fin = 99
    End Enum
    Enum eEtatSaisie
        NonCommencee = 1 'Etat 1, aucun changement
        Creation = 2     'Etat 2, nouvelle enregistrement
        Modification = 4 'Etat 3, modification enregistrement
    End Enum

#Region " Traitement de tooltipaide"
    ''' <summary>
    ''' Passes the base form's help switch on to this form's tooltip and to the separate ToolTip1
    ''' that each composite control carries.
    ''' </summary>
    Private Sub frmCompteTresorerie_agTooltipActivationChange(ByVal Etat As Boolean) Handles Me.agTooltipActivationChange
        Me.ToolTip1.Active = Etat                                   'active/désactive mon tooltip perso
        CtrlExit1.ToolTip1.Active = Etat                            'active/désactive ctrlAide
        ctrlDeuxBoutons1.ToolTip1.Active = Etat                     'active/désactive tt autres boutons
        CtrlFirstPreviousNextLast1.ToolTip1.Active = Etat           'active/désactive tt autres boutons
        ctrlCODE.ToolTip1.Active = Etat                             'active/désactive tt autres boutons
        ctrlLIB.ToolTip1.Active = Etat
        ctrlTEXTE.ToolTip1.Active = Etat
        ctrlMONTANT.ToolTip1.Active = Etat
    End Sub
#End Region

#Region " Fermeture "
    Private Sub frmCompteTresorerie_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' FormClosing runs for every way of closing, so changes saved here are in the list other
        ' screens use afterwards.
        ChargerComptesTresorerieUtilisateur(iUtilisateur.Base) 'Recharger la liste des comptes tréso pour les autres écrans
    End Sub
#End Region

#Region " Gestion des touches "
    Private Sub frmCompteTresorerie_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        TraiterKeyDown(sender, e) 'purge la saisie au sein des textbox
        ' Escape closes the form only before a code is accepted; in the other states it does not
        ' close here.
        If e.KeyCode = Keys.Escape Then
            If m_etatsaisie = eEtatSaisie.NonCommencee Then
                Me.Close()
            End If
        End If
        ' Ctrl shortcuts act only while a record is shown and only when the matching button is
        ' active, which keeps the index in range; on row 0, Ctrl+PageUp does nothing because
        ' agPreviousActive is false.
        If m_etatsaisie = eEtatSaisie.Modification Then
            If e.Control Then
                Select Case e.KeyCode
                    Case Keys.Home 'premier enr
                        If CtrlFirstPreviousNextLast1.agFirstActive Then
                            ChangerEnregistrement(eDirection.Debut)
                        End If
                    Case Keys.PageUp 'enr précédent
                        If CtrlFirstPreviousNextLast1.agPreviousActive Then
                            ChangerEnregistrement(eDirection.Haut)
                        End If
                    Case Keys.PageDown 'enr suivant
                        If CtrlFirstPreviousNextLast1.agNextActive Then
                            ChangerEnregistrement(eDirection.Bas)
                        End If
                    Case Keys.End 'dernier enr
                        If CtrlFirstPreviousNextLast1.agLastActive Then
                            ChangerEnregistrement(eDirection.Fin)
                        End If
                End Select
            End If
        End If
    End Sub
    Private Sub frmCompteTresorerie_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        TraiterKeyPress(sender, e)
    End Sub
#End Region

#Region " Chargement "
    Private Sub frmCompteTresorerie_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitialiserModele(Me.ToolTip1, HelpProvider1, False, Nothing, Nothing)
        ChangerLook(Me, True, True, True)
        ChangerTaille(Me, False, False)
        'Superposer lblINFO1 et lblINFO2
        lblINFO2.Top = lblINFO1.Top
        PreparerTooltips()
        PreparerHandlers()
        EffacerErreurs()
        ChargerTable()
        ' Finishes loading in the start state: no row, blank fields, focus on the code.
        Annuler()
    End Sub
#End Region

#Region " Préparatifs Annuler "
    ''' <summary>
    ''' Returns to the start state: no row, blank fields, hidden info labels, no unsaved flag, only
    ''' the code enabled and focused.
    ''' </summary>
    Private Sub Annuler()
        ctrlCODE.Enabled = True
        m_etatsaisie = eEtatSaisie.NonCommencee
        m_indextable = -1
        AfficherEnregistrement()
        lblINFO1.Visible = False
        lblINFO2.Visible = False
        m_saisieEC = False
        ActiverControlesSelonEtat()
        ' AfficherEnregistrement with index -1 blanks every field but the code, so the code is
        ' cleared separately here.
        ctrlCODE.agValue = ""        'Pas en dessous
        ' Must come after ActiverControlesSelonEtat, which points CancelButton at btn2; in the
        ' start state Escape's default action is the exit button instead.
        Me.CancelButton = CtrlExit1.btnExit
        Me.ActiveControl = ctrlCODE
        ActiverFenetre(Me)
    End Sub
#End Region

#Region " Préparer Tooltips "
    Private Sub PreparerTooltips()
        ' Copies each wrapper's tooltip onto its inner Saisie box so the hint also shows when the
        ' pointer is over the input itself.
        Me.ToolTip1.SetToolTip(ctrlCODE.Saisie, Me.ToolTip1.GetToolTip(ctrlCODE))
        Me.ToolTip1.SetToolTip(ctrlLIB.Saisie, Me.ToolTip1.GetToolTip(ctrlLIB))
        Me.ToolTip1.SetToolTip(ctrlTEXTE.Saisie, Me.ToolTip1.GetToolTip(ctrlTEXTE))
        Me.ToolTip1.SetToolTip(ctrlMONTANT.Saisie, Me.ToolTip1.GetToolTip(ctrlMONTANT))
    End Sub
#End Region

#Region " Charger la table des comptes de trésorerie dans un datatable"
    Private Sub ChargerTable()
        ' Code '8' is left out, so it can be neither found nor reached by navigation; rows come
        ' sorted by CODE, so First/Previous/Next/Last follow code order. Each call replaces both
        ' adapter and table.
        m_da = New OleDb.OleDbDataAdapter( _
            "select * from agfsys where CLE = 'MOD' and CODE <> '8' order by CODE", _
            iUtilisateur.Base)
        m_dt = New DataTable
        ' The command builder hooks onto m_da and supplies the UPDATE that m_da.Update needs in
        ' Enregistrer.
        Dim Cmd As New OleDb.OleDbCommandBuilder(Me.m_da)
        m_da.Fill(Me.m_dt)
    End Sub
#End Region

#Region " Préparer différents handlers "
    Private Sub PreparerHandlers()
        ' Escape in any of the three editable boxes cancels the entry through ctrlALL_KeyDown,
        ' without the confirmation that Exit asks for.
        AddHandler ctrlLIB.Saisie.KeyDown, AddressOf ctrlALL_KeyDown
        AddHandler ctrlTEXTE.Saisie.KeyDown, AddressOf ctrlALL_KeyDown
        AddHandler ctrlMONTANT.Saisie.KeyDown, AddressOf ctrlALL_KeyDown
    End Sub
#End Region

#Region " ActiverControlesSelonEtat "
    Private Sub ActiverControlesSelonEtat()

        ctrlCODE.Enabled = (m_etatsaisie = eEtatSaisie.NonCommencee) 'la saisie ne peut commencer que depuis le pk
        ' Navigation is enabled only while a record is shown; Validate (button 1) only in
        ' Modification, Cancel (button 2) in any editing state.
        ' ActiverControlesSelonEnregistrement may then turn Validate off for codes 5 and 9.
        CtrlFirstPreviousNextLast1.Enabled = (m_etatsaisie = eEtatSaisie.Modification)

        ctrlDeuxBoutons1.agBouton1Actif = (m_etatsaisie = eEtatSaisie.Modification)
        ctrlDeuxBoutons1.agBouton2Actif = (m_etatsaisie <> eEtatSaisie.NonCommencee)
        ' Escape now triggers Cancel; Annuler points it back at the exit button after calling
        ' this.
        Me.CancelButton = ctrlDeuxBoutons1.btn2

        ' Lets pending messages and repaints run so the new enabled states show before the code
        ' goes on.
        Application.DoEvents()
    End Sub
#End Region

#Region " EffacerErreurs "
    ''' <summary>
    ''' AfficherEnregistrement calls this so error icons from one record do not stay on the next.
    ''' </summary>
    Private Sub EffacerErreurs()
        With ErrorProvider1
            .SetError(ctrlCODE, "")
            .SetError(ctrlLIB, "")
            .SetError(ctrlTEXTE, "")
            .SetError(ctrlMONTANT, "")
        End With
    End Sub
#End Region

#Region " CtrlExit1_click "
    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick
        ' Closes without asking only when nothing was started or a shown record has no unsaved
        ' change; every other case needs a Yes first.
        If m_etatsaisie = eEtatSaisie.NonCommencee Or (m_etatsaisie = eEtatSaisie.Modification And Not m_saisieEC) Then
            Me.Close()
        Else
            If Confirmer("", "Titre00005", "", "Msg000001", _
                MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Me.Close()
            End If
        End If
    End Sub
#End Region

#Region " ctrlCODE_agSaisieTerminee "
    Private Sub ctrlCODE_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, _
        ByVal Erreur As String, _
        ByVal ValeurModifiee As Boolean) _
        Handles ctrlCODE.agSaisieTerminee
        Static erreurproc As String = ""
        ' Acts only when the code changed; with no error the code is taken as an existing account:
        ' the state becomes Modification, the row is looked up and shown, and focus goes to the
        ' first enabled field among label, nomenclature account and amount.
        If ValeurModifiee Then
            If Erreur = "" Then
                m_etatsaisie = eEtatSaisie.Modification
                m_saisieEC = False
                ActiverControlesSelonEtat()
                m_dt.DefaultView.Sort = "CODE"
                ' DataView.Find on the view sorted by CODE gives the position of the matching row,
                ' or -1 if there is none, and that becomes the shown index.
                m_indextable = m_dt.DefaultView.Find(ctrlCODE.agValue)
                AfficherEnregistrement()
                ' Runs after ActiverControlesSelonEtat so the per-record rules win over the state
                ' defaults, e.g. Validate off for code 5 or 9.
                ActiverControlesSelonEnregistrement()
                If ctrlLIB.Enabled Then
                    Me.ActiveControl = ctrlLIB.Saisie                'déplace le curseur
                ElseIf ctrlTEXTE.Enabled Then
                    Me.ActiveControl = ctrlTEXTE.Saisie
                ElseIf ctrlMONTANT.Enabled Then
                    Me.ActiveControl = ctrlMONTANT.Saisie
                End If
            Else
                ' An error on an emptied code is not shown, so clearing the box stays silent.
                If Not ctrlCODE.agValue = "" Then
                    Valreren.Kernel.OutilsEcran.Erreur(Erreur, erreurproc, ErrorProvider1, Ctrl)
                End If
            End If
        End If
    End Sub
#End Region

#Region " Afficher un enregistrement "
    ''' <summary>
    ''' With index -1 the label, nomenclature account and amount are blanked and m_valeur reset, but
    ''' the code box is left alone; otherwise all five columns of the row are copied.
    ''' </summary>
    Private Sub AfficherEnregistrement()
        EffacerErreurs()
        If m_indextable = -1 Then
            'Si indextable = -1 tout afficher à blanc
            ctrlLIB.agValue = ""
            ctrlTEXTE.agValue = ""
            ctrlMONTANT.agValue = 0
            m_valeur = 0
        Else
            ctrlCODE.agValue = m_dt.Rows(m_indextable)("CODE")
            ctrlLIB.agValue = m_dt.Rows(m_indextable)("LIBELLE")
            ctrlTEXTE.agValue = m_dt.Rows(m_indextable)("TEXTE")
            ctrlMONTANT.agValue = m_dt.Rows(m_indextable)("MONTANT")
            m_valeur = m_dt.Rows(m_indextable)("VALEUR")
        End If
    End Sub
#End Region

#Region " ctrlLIB_agSaisieTerminee "
    Private Sub ctrlLIB_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, _
        ByVal Erreur As String, _
        ByVal ValeurModifiee As Boolean) _
        Handles ctrlLIB.agSaisieTerminee
        Static erreurproc As String = ""
        ' Checked only once a record is shown; in the start state the remembered error is just
        ' reset.
        If m_etatsaisie <> eEtatSaisie.NonCommencee Then
            If ValeurModifiee Then
                ' A missing label is allowed for codes 2, 3 and 4, and other codes get Msg000132
                ' instead of the generic required-field text. InStr looks for the code inside
                ' "234": "3" gives 3 and passes, "1" gives 0.
                If Erreur = Valreren.Kernel.Ressources.LireChaine("ErrChampObligatoire", False) Then
                    'Le libellé n'est pas obligatoire pour les comptes 2, 3 et 4
                    If InStr("234", ctrlCODE.agValue) > 0 Then
                        Erreur = ""
                    Else
                        Erreur = Valreren.Kernel.Ressources.LireChaine("Msg000132", False)
                    End If
                End If
                Valreren.Kernel.OutilsEcran.Erreur(Erreur, erreurproc, ErrorProvider1, Ctrl)
                ' Remembered so the next call to Erreur gets this field's previous error.
                erreurproc = Erreur
                m_saisieEC = True
            End If
        Else
            erreurproc = ""
        End If
    End Sub
#End Region

#Region " ctrlTEXTE_agSaisieTerminee "
    Private Sub ctrlTEXTE_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, _
        ByVal Erreur As String, _
        ByVal ValeurModifiee As Boolean) _
        Handles ctrlTEXTE.agSaisieTerminee
        Static erreurproc As String = ""
        'Non obligatoire car les comptes de shunt ne figurent pas dans la nomenclature mais en générique
        If ValeurModifiee Then
            ' Right-pads to six characters with zeros before checking, e.g. "512" becomes
            ' "512000"; a longer value is kept as it is.
            ctrlTEXTE.agValue = ctrlTEXTE.agValue.PadRight(6, "0"c)
            ' A number found in the nomenclature is refused with Err00021, whose %1 is replaced by
            ' the padded number.
            If EstUnCompteDeNomenclature(ctrlTEXTE.agValue, Nothing) Then
                Erreur = Valreren.Kernel.Ressources.LireChaine("Err00021", False)
                Erreur = Erreur.Replace("%1", ctrlTEXTE.agValue)
            End If
            Valreren.Kernel.OutilsEcran.Erreur(Erreur, erreurproc, ErrorProvider1, Ctrl)
            m_saisieEC = True
        End If
        ' Unlike the label handler, the error is remembered even when the value did not change.
        erreurproc = Erreur
    End Sub
#End Region

#Region " ctrlMONTANT_agSaisieTerminee "
    Private Sub ctrlMONTANT_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, _
        ByVal Erreur As String, _
        ByVal ValeurModifiee As Boolean) _
        Handles ctrlMONTANT.agSaisieTerminee
        Static erreurproc As String = ""
        ' Only relays the control's own error and marks the entry as unsaved; no extra rule on the
        ' amount applies here.
        If ValeurModifiee Then
            Valreren.Kernel.OutilsEcran.Erreur(Erreur, erreurproc, ErrorProvider1, Ctrl)
            m_saisieEC = True
        End If
        erreurproc = Erreur
    End Sub
#End Region

#Region " ctrlDeuxBoutons1_agBouton1Click"
    Private Sub ctrlDeuxBoutons1_agBouton1Click() Handles ctrlDeuxBoutons1.agBouton1Click
        'Valider
        VerifierEtEnregistrer(False) 'false = retourner à l'état saisie non commencée
    End Sub
#End Region

#Region " VerifierEtEnregistrer "
    ''' <summary>
    ''' Returns True only when every check passed and the row was written; True for
    ''' ResterSurEnregistrement keeps the record shown (navigation), False goes back to the start
    ''' state and reloads the table.
    ''' </summary>
    Private Function VerifierEtEnregistrer(ByVal ResterSurEnregistrement As Boolean) As Boolean
        ' The pending entry is ended and messages processed before the three fields are checked
        ' again with agVerifierSaisie.
        Valreren.Kernel.OutilsEcran.TerminerSaisie(Me)
        Application.DoEvents()
        'Vérifier la saisie de ctrlLIB NON OBLIGATOIRE pour les comptes
        '2=Réserves d'argent, 3=Shunt et 4=Congés spectacle.
        ctrlLIB.agVerifierSaisie(True, True)
        ctrlTEXTE.agVerifierSaisie(True, False) 'false = non obligatoire
        ctrlMONTANT.agVerifierSaisie(True, True)
        Application.DoEvents()
        ' Any error icon on the form stops the save with one general message.
        If EnErreur(Me, ErrorProvider1) Then
            MessageErreur("Titre00041", "Err00004", "", "", Nothing, Nothing)
            Return False
        End If
        ' An empty label is accepted only for codes 2, 3 and 4 with a zero amount and after a Yes
        ' to Msg000035 (its %1 is the code); a non-zero amount gives Err00023, other codes
        ' Err00022. Even then, the save is refused with Err00024 when the code appears as CTP in
        ' AGFBRO, AGFECR or AGFLIB.
        If ctrlLIB.agValue = "" Then
            If InStr("234", ctrlCODE.agValue) > 0 Then
                If ctrlMONTANT.agValue = 0 Then
                    Dim msg As String = Valreren.Kernel.Ressources.LireChaine("Msg000035", False)
                    msg = msg.Replace("%1", ctrlCODE.agValue)
                    If Confirmer("", "Titre00042", msg, "", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Return False
                Else
                    MessageErreur("Titre00041", "Err00023", "", "", Nothing, Nothing)
                    Return False
                End If
            Else
                MessageErreur("Titre00041", "Err00022", "", "", Nothing, Nothing)
                Return False
            End If
            Dim OK As Boolean = False
            ' Single quotes are doubled before the code goes into the SQL text, e.g. a'b becomes
            ' a''b.
            Dim codeSql As String = Replace(ctrlCODE.agValue, "'", "''")
            ' The three tables are checked in turn and the first hit is enough.
            If Valreren.Kernel.OutilsBD.ElementExiste("select * from AGFBRO where CTP = '" & codeSql & "'", _
                iUtilisateur.Base, Nothing) Then
                OK = True
            ElseIf Valreren.Kernel.OutilsBD.ElementExiste("select * from AGFECR where CTP = '" & codeSql & "'", _
                iUtilisateur.Base, Nothing) Then
                OK = True
            ElseIf Valreren.Kernel.OutilsBD.ElementExiste("select * from AGFLIB where CTP = '" & codeSql & "'", _
                iUtilisateur.Base, Nothing) Then
                OK = True
            End If
            If OK Then
                MessageErreur("Titre00041", "Err00024", "", "", Nothing, Nothing)
                Return False
            End If
        End If
        ' When Enregistrer throws, it has already shown the exception and undone the row, so the
        ' form just stays on the entry.
        Try
            Enregistrer()
        Catch
            Return False
        End Try
        ' Annuler runs before ChargerTable, so the index is already -1 when the table is replaced.
        If Not ResterSurEnregistrement Then
            Annuler() 'revenir à l'état saisie non commencée
            ChargerTable()
        End If
        Return True
    End Function
#End Region

#Region " Enregistrer dans la base de données "
    ''' <summary>
    ''' Writes the edits into the shown row and sends them through the adapter; with index -1
    ''' nothing is written.
    ''' </summary>
    Private Sub Enregistrer()
        Dim Row As DataRow = Nothing
        If m_indextable >= 0 Then
            'modification
            Row = m_dt.Rows(m_indextable)
            ' Read before the row is overwritten so a change of amount can be detected afterwards.
            Dim ancienmontant As Double = Row("MONTANT")
            Row("LIBELLE") = ctrlLIB.agValue
            Row("TEXTE") = ctrlTEXTE.agValue
            Row("MONTANT") = ctrlMONTANT.agValue
            Try
                m_da.Update(m_dt)
            Catch ex As Exception
                AfficherException(ex, "", "")
                ' Undoes the row's pending changes so the table matches the database, then
                ' rethrows for VerifierEtEnregistrer to catch.
                Row.RejectChanges()
                Throw
            End Try
            ' MajSoldeInitialCompteExploitant runs when the amount changed, and always for code 9:
            ' old 100 and new 100 on code 9 still triggers it.
            If ctrlMONTANT.agValue <> ancienmontant Or Row("CODE") = "9" Then
                MajSoldeInitialCompteExploitant()
            End If
        End If
    End Sub
#End Region

#Region " ActiverControlesSelonEnregistrement "
    ''' <summary>
    ''' Sets navigation, info labels, the amount tooltip, field and button availability from the
    ''' shown row's code and m_valeur.
    ''' </summary>
    Private Sub ActiverControlesSelonEnregistrement()
        With CtrlFirstPreviousNextLast1
            ' First and Previous are off on row 0 or with no row, Next and Last on the last row;
            ' with 3 rows and index 2 only First and Previous stay on.
            .agFirstActive = IIf(m_indextable <= 0, False, True)
            .agPreviousActive = IIf(m_indextable <= 0, False, True)
            .agNextActive = IIf(m_indextable >= m_dt.Rows.Count - 1, False, True)
            .agLastActive = IIf(m_indextable >= m_dt.Rows.Count - 1, False, True)
        End With

        lblINFO1.Visible = False
        lblINFO2.Visible = False
        ' The two labels sit at the same place (set in Load) and at most one shows: INFO1 for
        ' codes other than 5 and 9 with m_valeur 0, INFO2 for those codes with m_valeur non-zero,
        ' neither for 5 or 9. The amount tooltip follows the same three cases.
        If ctrlCODE.agValue <> "5" And _
            ctrlCODE.agValue <> "9" And _
            m_valeur = 0 Then
            'Ce compte n'est pas un compte de dépense, clos, etc... et n'accepte pas les réglements, il est modifiable
            lblINFO1.Visible = True
            ToolTip1.SetToolTip(ctrlMONTANT.Saisie, LireChaine("Tooltip00010", False))
        ElseIf ctrlCODE.agValue <> "5" And _
            ctrlCODE.agValue <> "9" And _
            m_valeur <> 0 Then
            'Ce compte n'est pas clos, mais l'intervention d'un réglement rend le champs libellé et solde non modifiable
            lblINFO2.Visible = True
            ToolTip1.SetToolTip(ctrlMONTANT.Saisie, LireChaine("Tooltip00011", False))
        Else
            ToolTip1.SetToolTip(ctrlMONTANT.Saisie, LireChaine("Tooltip00012", False))
        End If

        ' Substring search again: codes 0, 5, 6, 7 and 9 get a read-only label.
        If InStr("05679", ctrlCODE.agValue) > 0 Then
            'Le libellé n'est pas modifiable pour les comptes génériques
            ctrlLIB.Enabled = False
        Else
            ctrlLIB.Enabled = True
        End If

        ' A record with no nomenclature account stored cannot receive one here.
        If ctrlTEXTE.agValue.Trim = "" Then
            'Si le n° de compte de nomenclature n'est pas enregistré, il n'y a pas de raison de le modifier
            ctrlTEXTE.Enabled = False
        Else
            ctrlTEXTE.Enabled = True
        End If

        ' A locked amount keeps the row's value, so Enregistrer writes it back unchanged.
        If ctrlCODE.agValue = "5" Or ctrlCODE.agValue = "9" Or m_valeur <> 0 Then
            'A la clôture, le solde des comptes 5 est toujours nul
            'Un compte ayant un réglement prédéfini n'est pas modifiable car il abondera les réglements effectués
            ctrlMONTANT.Enabled = False
        Else
            ctrlMONTANT.Enabled = True
        End If

        'Sur la barre de boutons
        If m_etatsaisie = eEtatSaisie.Modification Then
            ' Validate stays off for codes 5 and 9, so those records can only be viewed.
            If ctrlCODE.agValue = "5" Or ctrlCODE.agValue = "9" Then
                ctrlDeuxBoutons1.agBouton1Actif = False
            Else
                ctrlDeuxBoutons1.agBouton1Actif = True
            End If
            ctrlDeuxBoutons1.agBouton2Actif = True
        Else
            ctrlDeuxBoutons1.agBouton1Actif = False
            ctrlDeuxBoutons1.agBouton2Actif = False
        End If
    End Sub
#End Region

#Region " Changer d'enregistrement "
    'gestion des touches ctrl+PgDown (17+34), ctrl+PgUp (17+33), ctrl+Home (17+36), ctrl+End (17+35)
    Private Sub ChangerEnregistrement(ByVal Direction As eDirection)
        'appelé par keydown ou les flèches de réglage
        'teste si saisie en cours non-enregistrée et répond à la demande de l'utilisateur
        If m_saisieEC = True Then
            ' With unsaved changes, Yes saves while staying on the record and cancels the move if
            ' the save fails; No drops the changes. Either way the flag is cleared before the
            ' index moves.
            If Confirmer("", "Titre00030", "", "Msg000021", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                'Enregistrer la saisie en cours avant de changer d'enregistrement
                If Not VerifierEtEnregistrer(True) Then Exit Sub
            End If
            m_saisieEC = False
        End If
        'aucune saisie en cours sauf à afficher la valeur
        Select Case Direction
            Case eDirection.Debut
                m_indextable = 0
            Case eDirection.Haut
                ' Haut and Bas do no bounds check of their own; the navigation buttons being off
                ' at the ends keeps the index valid.
                m_indextable -= 1
            Case eDirection.Idem
            Case eDirection.Bas
                m_indextable += 1
            Case eDirection.Fin
                m_indextable = m_dt.Rows.Count - 1
        End Select
        ' Refreshing the controls for the new index also updates which moves are allowed next.
        AfficherEnregistrement()
        ActiverControlesSelonEnregistrement()
    End Sub
#End Region

#Region " ctrlDeuxBoutons1_agBouton3Click"
    Private Sub ctrlDeuxBoutons1_agBouton3Click() Handles ctrlDeuxBoutons1.agBouton2Click
        'Remet sur l'état d'affichage initial (avant saisie)
        Annuler() 'retour à l'état saisie non commencée
    End Sub
#End Region

#Region " Keydown sur les objets ctrlsaisie "
    Private Sub ctrlALL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Drops the entry without asking, even with unsaved changes.
        If e.KeyCode = Keys.Escape Then Annuler()
    End Sub
#End Region

#Region " ctrlFirstPreviousNextLast1 agClick Event "
    ''' <summary>
    ''' Each navigation button maps to one direction of ChangerEnregistrement, which handles unsaved
    ''' changes first.
    ''' </summary>
    Private Sub CtrlFirstPreviousNextLast1_agClickFirst() Handles CtrlFirstPreviousNextLast1.agClickFirst
        ChangerEnregistrement(eDirection.Debut)
    End Sub
    Private Sub CtrlFirstPreviousNextLast1_agClickLast() Handles CtrlFirstPreviousNextLast1.agClickLast
        ChangerEnregistrement(eDirection.Fin)
    End Sub
    Private Sub CtrlFirstPreviousNextLast1_agClickNext() Handles CtrlFirstPreviousNextLast1.agClickNext
        ChangerEnregistrement(eDirection.Bas)
    End Sub
    Private Sub CtrlFirstPreviousNextLast1_agClickPrevious() Handles CtrlFirstPreviousNextLast1.agClickPrevious
        ChangerEnregistrement(eDirection.Haut)
    End Sub
#End Region

#Region " ctrlCODE_Load "
    Private Sub ctrlCODE_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctrlCODE.Load
    End Sub
#End Region

End Class
