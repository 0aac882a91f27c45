' Maintains the rows of the agflib table in a Windows Forms screen, keyed by the LIB label typed
' in ctrlLIB. Load fills m_dt through m_da, whose command builder lets Update write inserts, edits
' and deletes back to the database. A label that the control reports as unknown starts a Creation,
' and a known one is located in m_dt and shown in Modification. m_etatsaisie decides which
' controls are enabled, m_indextable points at the displayed row (-1 for a blank form), and
' m_saisieEC records pending edits. Saving runs VerifierEtEnregistrer, then Enregistrer, then
' usually Annuler followed by ChargerTable.
Imports Valreren.Kernel
Imports OleDb
Imports Valreren.Report

Public Class frmEcritureType
    Inherits modTooltipAide

    ''' <summary>
    ''' Values are only tested with =, never combined as flags; NonCommencee means no label has been
    ''' accepted yet.
    ''' </summary>
    Enum eEtatSaisie As Integer
        NonCommencee = 1
        Creation = 2
        Modification = 4
    End Enum
    ''' <summary>
    ''' Debut and Fin are absolute jumps handled by ChangerEnregistrement, while Haut and Bas step
    ''' the row index by one; Idem falls into Case Else, which leaves the index alone and only
    ''' redisplays.
    ''' </summary>
    Enum eDirection As Integer
        Debut = -99
        Haut = -1
        Idem = 0
        Bas = 1
        Fin = 99
    End Enum

    Private m_etatsaisie As eEtatSaisie = eEtatSaisie.NonCommencee
    Private m_saisieEC As Boolean = False
    Private m_noreglement As Boolean = False
    ''' <summary>
    ''' Built in ChargerTable together with an OleDbCommandBuilder, so that Update on m_dt can
    ''' produce the insert, update and delete commands from the select * query.
    ''' </summary>
    Private m_da As OleDbDataAdapter

    Private m_dt As DataTable
    ''' <summary>
    ''' Index into m_dt.Rows of the displayed row; -1 means nothing is loaded and
    ''' AfficherEnregistrement blanks the value fields.
    ''' </summary>
    Private m_indextable As Integer

    ''' <summary>
    ''' The form's tooltip switch has to be passed on to each composite control, because each one
    ''' has its own ToolTip1.
    ''' </summary>
    Private Sub frmEcritureType_agTooltipActivationChange(ByVal Etat As Boolean) Handles Me.agTooltipActivationChange
        ToolTip1.Active = Etat
        CtrlExit1.ToolTip1.Active = Etat
        CtrlTroisBoutons1.ToolTip1.Active = Etat
        CtrlFirstPreviousNextLast1.ToolTip1.Active = Etat
        CtrlPreviewPrint1.ToolTip1.Active = Etat
        ctrlLIB.ToolTip1.Active = Etat
        ctrlMTE.ToolTip1.Active = Etat
        ctrlCPT.ToolTip1.Active = Etat
        CtrlCTP.ToolTip1.Active = Etat
        ctrlPCT.ToolTip1.Active = Etat
        ctrlBQE.ToolTip1.Active = Etat

    End Sub
    Private Sub frmEcritureType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Escape closes the form only before an entry is started; later states leave Escape to the
        ' field handlers and the cancel button.
        TraiterKeyDown(sender, e)

        '//Déplacements dans le fichier avec CTRL-HOME/PAGEUP/PAGEDOWN/END 
        ' en modification seulement
        If e.KeyCode = Keys.Escape Then
            If Me.m_etatsaisie = eEtatSaisie.NonCommencee Then
                Me.Close()
            End If
        End If

        If m_etatsaisie = eEtatSaisie.Modification Then '//Déplacements dans le fichier avec CTRL-HOME/PAGEUP/PAGEDOWN/END/PGUP/PGDOWN 
            ' Each shortcut checks that the matching navigation button is active, so m_indextable
            ' never steps outside 0..Rows.Count-1.
            If e.Control Then
                Select Case e.KeyCode

                    Case Keys.Home
                        If Me.CtrlFirstPreviousNextLast1.agFirstActive Then Me.ChangerEnregistrement(eDirection.Debut)

                    Case Keys.PageUp
                        If Me.CtrlFirstPreviousNextLast1.agPreviousActive Then Me.ChangerEnregistrement(eDirection.Haut)

                    Case Keys.PageDown
                        If Me.CtrlFirstPreviousNextLast1.agNextActive Then Me.ChangerEnregistrement(eDirection.Bas)

                    Case Keys.End
                        If Me.CtrlFirstPreviousNextLast1.agLastActive Then Me.ChangerEnregistrement(eDirection.Fin)

                    Case Else
                        '//Rien

                End Select
            End If

        End If
    End Sub

    Private Sub frmEcritureType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        TraiterKeyPress(sender, e)

    End Sub
    Private Sub frmEcritureType_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The table is loaded before Annuler, so that the label lookup and navigation have data
        ' once the form opens in the NonCommencee state.
        InitialiserModele(Me.ToolTip1, Me.HelpProvider1, False, Nothing, Nothing)

        ChangerLook(Me, True, True, True)
        ChangerTaille(Me, False, False)

        PreparerTooltips()

        PreparerHandlers()
        EffacerErreurs()
        ChargerTable()
        Annuler()

    End Sub

    ''' <summary>
    ''' Returns to the blank starting state. AfficherEnregistrement with index -1 leaves LIB
    ''' untouched, which is why LIB is cleared separately.
    ''' </summary>
    Private Sub Annuler()
        Me.m_etatsaisie = eEtatSaisie.NonCommencee
        Me.m_indextable = -1
        Me.AfficherEnregistrement()
        Me.m_saisieEC = False
        Me.ActiverControlesSelonEtat()
        Me.ctrlLIB.agValue = ""

        ' Must follow ActiverControlesSelonEtat, which sets CancelButton to btn3; before an entry
        ' starts, cancelling therefore means leaving the form.
        Me.CancelButton = Me.CtrlExit1.btnExit
        Me.ActiveControl = ctrlLIB
        ActiverFenetre(Me)

    End Sub
    ''' <summary>
    ''' Copies each composite control's tooltip onto its inner Saisie box, so the tip also shows
    ''' while hovering the text itself.
    ''' </summary>
    Private Sub PreparerTooltips()
        Me.ToolTip1.SetToolTip(Me.ctrlLIB.Saisie, Me.ToolTip1.GetToolTip(Me.ctrlLIB))
        Me.ToolTip1.SetToolTip(Me.ctrlMTE.Saisie, Me.ToolTip1.GetToolTip(Me.ctrlMTE))
        Me.ToolTip1.SetToolTip(Me.ctrlCPT.Saisie, Me.ToolTip1.GetToolTip(Me.ctrlCPT))
        Me.ToolTip1.SetToolTip(Me.CtrlCTP.Saisie, Me.ToolTip1.GetToolTip(Me.CtrlCTP))
        Me.ToolTip1.SetToolTip(Me.ctrlPCT.Saisie, Me.ToolTip1.GetToolTip(Me.ctrlPCT))
        Me.ToolTip1.SetToolTip(Me.ctrlBQE.Saisie, Me.ToolTip1.GetToolTip(Me.ctrlBQE))

    End Sub
    Private Sub ChargerTable()
        ' Rows come back ordered by LIB, so right after a load the Rows order matches LIB order; a
        ' reload replaces m_dt and any earlier row index becomes meaningless.
        Me.m_da = New OleDbDataAdapter("select * from agflib order by LIB", Params.iUtilisateur.Base)
        Me.m_dt = New DataTable
        Dim cmdBuilder As New OleDbCommandBuilder(Me.m_da)
        Me.m_da.Fill(Me.m_dt)

    End Sub
    Private Sub PreparerHandlers()
        AddHandler Me.ctrlLIB.BoutonListe.MouseDown, AddressOf BoutonListe_MouseDown
        ' Escape in any field's text box goes to ctrlALL_KeyDown, which resets the form without
        ' asking about pending edits.
        AddHandler Me.ctrlLIB.Saisie.KeyDown, AddressOf Me.ctrlALL_KeyDown
        AddHandler Me.ctrlMTE.Saisie.KeyDown, AddressOf Me.ctrlALL_KeyDown
        AddHandler Me.ctrlCPT.Saisie.KeyDown, AddressOf Me.ctrlALL_KeyDown
        AddHandler Me.CtrlCTP.Saisie.KeyDown, AddressOf Me.ctrlALL_KeyDown
        AddHandler Me.ctrlPCT.Saisie.KeyDown, AddressOf Me.ctrlALL_KeyDown
        AddHandler Me.ctrlBQE.Saisie.KeyDown, AddressOf Me.ctrlALL_KeyDown


    End Sub
    Private Sub BoutonListe_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub
    ''' <summary>
    ''' Value fields stay locked until a label is accepted. Navigation works only in Modification,
    ''' button 2 (delete) only in Modification, button 3 (cancel) in either started state, and print
    ''' is off during Creation. The LIB list button works only before an entry starts.
    ''' </summary>
    Private Sub ActiverControlesSelonEtat()
        ctrlMTE.Enabled = Not (Me.m_etatsaisie = eEtatSaisie.NonCommencee)
        ctrlCPT.Enabled = Not (Me.m_etatsaisie = eEtatSaisie.NonCommencee)
        CtrlCTP.Enabled = Not (Me.m_etatsaisie = eEtatSaisie.NonCommencee)
        ctrlPCT.Enabled = Not (Me.m_etatsaisie = eEtatSaisie.NonCommencee)
        ctrlBQE.Enabled = Not (Me.m_etatsaisie = eEtatSaisie.NonCommencee)

        Me.CtrlFirstPreviousNextLast1.Enabled = (Me.m_etatsaisie = eEtatSaisie.Modification)
        ' = binds tighter than Or, so this reads (state = Creation) Or (state = Modification).
        Me.CtrlTroisBoutons1.agBouton1Actif = Me.m_etatsaisie = eEtatSaisie.Creation Or Me.m_etatsaisie = eEtatSaisie.Modification
        Me.CtrlTroisBoutons1.agBouton2Actif = Me.m_etatsaisie = eEtatSaisie.Modification
        Me.CtrlTroisBoutons1.agBouton3Actif = Not (Me.m_etatsaisie = eEtatSaisie.NonCommencee)
        Me.CtrlPreviewPrint1.agPreviewActif = Not (Me.m_etatsaisie = eEtatSaisie.Creation)
        Me.CtrlPreviewPrint1.agPrintActif = Not (Me.m_etatsaisie = eEtatSaisie.Creation)
        ctrlLIB.BoutonListe.Enabled = Not (Me.m_etatsaisie = eEtatSaisie.Creation Or Me.m_etatsaisie = eEtatSaisie.Modification)
        ' While an entry is in progress, the form's cancel key triggers button 3, which runs
        ' Annuler.
        Me.CancelButton = CtrlTroisBoutons1.btn3
        Application.DoEvents()

    End Sub
    ''' <summary>
    ''' Clears every field's error icon; VerifierEtEnregistrer refuses to save while EnErreur still
    ''' finds one.
    ''' </summary>
    Private Sub EffacerErreurs()
        With Me.ErrorProvider1
            .SetError(Me.ctrlLIB, "")
            .SetError(Me.ctrlMTE, "")
            .SetError(Me.ctrlCPT, "")
            .SetError(Me.CtrlCTP, "")
            .SetError(Me.ctrlPCT, "")
            .SetError(Me.ctrlBQE, "")

        End With

    End Sub
    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick
        ' Closes without a prompt only when nothing was started, or when a record is shown with no
        ' pending edits; every other case needs a Yes.
        If (Me.m_etatsaisie = eEtatSaisie.NonCommencee) Or (Me.m_etatsaisie = eEtatSaisie.Modification And Not Me.m_saisieEC) Then
            Me.Close()
            Exit Sub
        End If


        If Confirmer("", "Titre00005", "", "Msg000001", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub

        Me.Close()

    End Sub
    Private Sub ctrlLIB_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles ctrlLIB.agSaisieTerminee

        ' Static, so the error last shown for this field persists between calls and is passed to
        ' OutilsEcran.Erreur.
        Static oldErreur As String = ""

        If Not ValeurModifiee Then Exit Sub
        If Me.m_etatsaisie = eEtatSaisie.NonCommencee Then
            Me.ActiveControl = Me.ctrlMTE.Saisie

            ' The control's error text for an unknown label is compared against the resource
            ' string; a match is the only path into Creation.
            If Erreur = Valreren.Kernel.Ressources.LireChaine("ErrEcritureTypeInconnue", False) Then Me.m_etatsaisie = eEtatSaisie.Creation

            If Me.m_etatsaisie = eEtatSaisie.Creation Then
                Me.ErrorProvider1.SetError(Me.ctrlLIB, "")
                ' A new entry has no row yet, so the index is -1 and AfficherEnregistrement blanks
                ' every field except the typed label.
                Me.m_indextable = -1
                oldErreur = ""
                Me.AfficherEnregistrement()
                Me.ActiverControlesSelonEtat()
                Me.ActiverControlesSelonEnregistrement()
                Me.ActiveControl = Me.ctrlMTE.Saisie
            Else
                If Erreur = "" Then
                    Me.m_etatsaisie = eEtatSaisie.Modification
                    Me.m_saisieEC = False
                    Me.ActiverControlesSelonEtat()
                    Me.m_dt.DefaultView.Sort = "LIB"
                    ' Find returns a position in the view sorted on LIB; the row found there gives
                    ' the index into Rows, which a record renamed and saved from the navigation
                    ' prompt (no reload) has put out of LIB order.
                    Me.m_indextable = Me.m_dt.Rows.IndexOf(Me.m_dt.DefaultView(Me.m_dt.DefaultView.Find(Me.ctrlLIB.agValue)).Row)
                    Me.AfficherEnregistrement()
                    Me.ActiverControlesSelonEnregistrement()
                    Me.ActiveControl = Me.ctrlMTE.Saisie
                Else
                    ' Any other error keeps the state NonCommencee and marks ctrlLIB, so the user
                    ' must correct the label first.
                    OutilsEcran.Erreur(Erreur, oldErreur, Me.ErrorProvider1, Ctrl)

                End If
            End If
        Else
            '//Un enregistrement existant est affiché, on est  en modification soit par 
            Me.m_saisieEC = True
            ' Once an entry is in progress, an unknown label means a rename or a new label, so
            ' that error is dropped and only real errors are shown.
            If Erreur = Valreren.Kernel.Ressources.LireChaine("ErrEcritureTypeInconnue", False) Then Erreur = ""
            OutilsEcran.Erreur(Erreur, oldErreur, Me.ErrorProvider1, Ctrl)
            oldErreur = Erreur

        End If

    End Sub
    ''' <summary>
    ''' With an index, all fields are filled from that row of m_dt; with -1 they are reset to 0,
    ''' empty or "0", and LIB keeps whatever was typed.
    ''' </summary>
    Private Sub AfficherEnregistrement()
        EffacerErreurs()
        If Me.m_indextable = -1 Then
            Me.ctrlMTE.agValue = 0.0R
            Me.ctrlCPT.agValue = ""
            Me.CtrlCTP.agValue = ""
            Me.ctrlPCT.agValue = "0"
            Me.ctrlBQE.agValue = ""
        Else
            Me.ctrlLIB.agValue = Me.m_dt.Rows(m_indextable).Item("LIB")
            ' The conversion is written into m_dt itself and the row becomes modified. The next
            ' Update, from any save or delete, therefore stores the converted amount and MON "2"
            ' even if this record was only browsed.
            If Me.m_dt.Rows(m_indextable).Item("MON") = "1" Then
                '//Montant en francs, on convertit en euros
                Me.m_dt.Rows(m_indextable).Item("mte") = Francs2Euros(Me.m_dt.Rows(m_indextable).Item("mte"))
                Me.m_dt.Rows(m_indextable).Item("mon") = "2"

            End If
            Me.ctrlMTE.agValue = Me.m_dt.Rows(m_indextable).Item("MTE")
            Me.ctrlCPT.agValue = Me.m_dt.Rows(m_indextable).Item("CPT")
            Me.CtrlCTP.agValue = Me.m_dt.Rows(m_indextable).Item("CTP")
            Me.ctrlPCT.agValue = Me.m_dt.Rows(m_indextable).Item("PCT")
            Me.ctrlBQE.agValue = Me.m_dt.Rows(m_indextable).Item("BQE")

        End If

    End Sub
    ''' <summary>
    ''' Same pattern as the other value fields: once an entry has started, show or clear the error
    ''' through OutilsEcran.Erreur, flag pending edits when the value changed, and remember the
    ''' error; before that, forget it so the next entry starts clean.
    ''' </summary>
    Private Sub ctrlMTE_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles ctrlMTE.agSaisieTerminee
        Static oldErreur As String = ""
        If Not Me.m_etatsaisie = eEtatSaisie.NonCommencee Then
            OutilsEcran.Erreur(Erreur, oldErreur, Me.ErrorProvider1, Ctrl)
            If ValeurModifiee Then Me.m_saisieEC = True

            oldErreur = Erreur

        Else
            oldErreur = ""

        End If

    End Sub
    ''' <summary>
    ''' Saves, then returns to the blank form with the table reloaded.
    ''' </summary>
    Private Sub CtrlTroisBoutons1_agBouton1Click() Handles CtrlTroisBoutons1.agBouton1Click
        VerifierEtEnregistrer(False)

    End Sub
    ''' <summary>
    ''' Returns True only when the record was written. Navigation passes True to keep m_etatsaisie
    ''' and m_indextable; the save button passes False, which resets the form and reloads.
    ''' </summary>
    Private Function VerifierEtEnregistrer(ByVal ResterSurEnregistrement As Boolean) As Boolean

        ' Ends any edit in progress and lets its agSaisieTerminee handlers run before the checks
        ' read control values.
        OutilsEcran.TerminerSaisie(Me)
        Application.DoEvents()

        ' Re-validates every field, untouched ones included, so that the ErrorProvider used by
        ' EnErreur below reflects the current values.
        ctrlLIB.agVerifierSaisie(True, True)
        ctrlMTE.agVerifierSaisie(True, True)
        ctrlCPT.agVerifierSaisie(True, True)
        CtrlCTP.agVerifierSaisie(True, True)
        ctrlPCT.agVerifierSaisie(True, True)
        ctrlBQE.agVerifierSaisie(True, True)

        Application.DoEvents()

        ' A DEP account paired with CTP "6" or "7" is refused unless it is the account set in
        ' Params.iCompta.DefVirInterneRetrait; %1 in the message becomes the CTP value.
        If Me.ctrlCPT.agTypeCompte = "DEP" And (Me.CtrlCTP.agValue = "6" Or Me.CtrlCTP.agValue = "7") _
            And Me.ctrlCPT.agValue <> Params.iCompta.DefVirInterneRetrait Then
            Dim tTmp As String = Ressources.LireChaine("Err00012", False)
            tTmp = tTmp.Replace("%1", Me.CtrlCTP.agValue)
            MessageErreur("MsgAttention", tTmp, "", "", Nothing, Nothing)
            Return False
        ElseIf Me.CtrlCTP.agValue = "6" And ctrlMTE.agValue <= 0.0R Then
            MessageErreur("MsgAttention", Ressources.LireChaine("Err00005", False), "", "", Nothing, Nothing) '62	MTE	Le montant doit être strictement positif dans le cas d'un règlement par virement
            Return False
        End If
        ' For rubrique "02" or "03", a positive amount needs a Yes. With 150, both %1 and %2 come
        ' from the amount: "150" and "-150".
        If Me.ctrlCPT.agRubriqueCompte = "02" Or Me.ctrlCPT.agRubriqueCompte = "03" Then
            If Me.ctrlMTE.agValue > 0 Then
                Dim tTmp As String = Ressources.LireChaine("Msg000008", False)
                '//71	MTE	Etes-vous sûr que le compte %1 accepte un montant positif ?
                '//Veuillez confirmer que le compte %1 peut accepter un montant positf ou bien tapez le montant -%2 (moins %2)
                tTmp = tTmp.Replace("%1", CStr(Me.ctrlMTE.agValue))
                tTmp = tTmp.Replace("%2", "-" & CStr(Me.ctrlMTE.agValue))
                If Confirmer("", "Titre00013", tTmp, "", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Return False
            End If

        End If

        If EnErreur(Me, Me.ErrorProvider1) Then
            MessageErreur("Titre00041", "Err00004", "", "", Nothing, Nothing)
            Return False
        End If

        ' Annuler runs before ChargerTable, so the index is already -1 when the table is replaced;
        ' the reload puts new or renamed labels back in LIB order.
        Me.Enregistrer()
        If Not ResterSurEnregistrement Then
            Me.Annuler()
            Me.ChargerTable()
        End If
        Return True

    End Function
    ''' <summary>
    ''' Acts only on a displayed row in Modification. Delete marks the row, and Update sends the
    ''' DELETE built by the command builder; failures are shown, not rethrown.
    ''' </summary>
    Private Sub Supprimer()
        If Me.m_indextable >= 0 And Me.m_etatsaisie = eEtatSaisie.Modification Then
            Me.m_dt.Rows(Me.m_indextable).Delete()
            Try
                Me.m_da.Update(Me.m_dt)
            Catch ex As Exception
                AfficherException(ex, "", "")
            End Try

        End If


    End Sub
    ''' <summary>
    ''' Creation appends a new row, and Modification overwrites the row at m_indextable; the field
    ''' list is the same in both cases.
    ''' </summary>
    Private Sub Enregistrer()

        Dim dr As DataRow = Nothing
        If Me.m_etatsaisie = eEtatSaisie.Creation Then
            dr = Me.m_dt.NewRow
            dr.Item("LIB") = ctrlLIB.agValue
            dr.Item("MTE") = ctrlMTE.agValue
            dr.Item("CPT") = ctrlCPT.agValue
            dr.Item("CTP") = Me.CtrlCTP.agValue
            dr.Item("PCT") = Me.ctrlPCT.agValue
            dr.Item("BQE") = Me.ctrlBQE.agValue
            Me.m_dt.Rows.Add(dr)

        Else
            If Me.m_indextable >= 0 Then
                dr = Me.m_dt.Rows(m_indextable)
                dr.Item("LIB") = ctrlLIB.agValue
                dr.Item("MTE") = ctrlMTE.agValue
                dr.Item("CPT") = ctrlCPT.agValue
                dr.Item("CTP") = Me.CtrlCTP.agValue
                dr.Item("PCT") = Me.ctrlPCT.agValue
                dr.Item("BQE") = Me.ctrlBQE.agValue

            End If
        End If

        '//001 Début de l'ajout 
        dr.Item("TYP") = Microsoft.VisualBasic.Strings.Left(ctrlCPT.agTypeCompte, 1)
        dr.Item("MON") = CStr(CInt(ctrlMTE.agDevise))
        '//001 Fin de l'ajout

        Try
            ' Update writes every pending change in m_dt, not just this row.
            Me.m_da.Update(Me.m_dt)
        Catch ex As Exception
            AfficherException(ex, "", "")
        End Try


    End Sub
    ''' <summary>
    ''' With 5 rows, index 0 turns off First and Previous, and index 4 turns off Next and Last. CTP,
    ''' PCT and BQE are then recomputed from the account rules.
    ''' </summary>
    Private Sub ActiverControlesSelonEnregistrement()
        With Me.CtrlFirstPreviousNextLast1

            .agFirstActive = IIf(Me.m_indextable <= 0, False, True)
            .agPreviousActive = IIf(Me.m_indextable <= 0, False, True)
            .agNextActive = IIf(Me.m_indextable >= Me.m_dt.Rows.Count - 1, False, True)
            .agLastActive = IIf(Me.m_indextable >= Me.m_dt.Rows.Count - 1, False, True)

        End With
        '//104 Début de l'ajout
        Me.ActiverCTP()
        Me.ActiverPCT()
        Me.ActiverBQE()
        '//104 Fin de l'ajout

    End Sub
    Private Sub ChangerEnregistrement(ByVal Direction As eDirection)

        ' With pending edits, Yes saves in place and cancels the move if validation fails; No
        ' drops the edits, which the target row then overwrites.
        If Me.m_saisieEC Then
            If Confirmer("", "Titre00030", "", "Msg000021", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                If Not Me.VerifierEtEnregistrer(True) Then Exit Sub
            End If
            Me.m_saisieEC = False
        End If

        Select Case Direction

            Case eDirection.Debut
                Me.m_indextable = 0
            Case eDirection.Haut
                ' Stepping needs no bounds check here, because callers only step when the matching
                ' navigation button is active.
                Me.m_indextable -= 1
            Case eDirection.Bas
                Me.m_indextable += 1
            Case eDirection.Fin
                Me.m_indextable = Me.m_dt.Rows.Count - 1

            Case Else

        End Select
        Me.AfficherEnregistrement()
        Me.ActiverControlesSelonEnregistrement()

    End Sub
    Private Sub CtrlTroisBoutons1_agBouton2Click() Handles CtrlTroisBoutons1.agBouton2Click

        ' The confirmation names the current label through %1. Annuler runs whether or not the
        ' user confirms, so the form always returns to blank.
        Dim lSupprimer As Boolean = True
        Dim tTmp As String = ""
        tTmp = Ressources.LireChaine("Msg000036", False)
        tTmp = tTmp.Replace("%1", Me.ctrlLIB.agValue)
        If Confirmer("", "Titre00008", tTmp, "", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical) = MsgBoxResult.Yes Then
            If lSupprimer Then
                Me.Supprimer()
            End If
        End If
        Me.Annuler()
    End Sub

    Private Sub CtrlTroisBoutons1_agBouton3Click() Handles CtrlTroisBoutons1.agBouton3Click
        Me.Annuler()
    End Sub

    ''' <summary>
    ''' Discards the current entry at once, without the confirmation that Exit or navigation would
    ''' ask for.
    ''' </summary>
    Private Sub ctrlALL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            Me.Annuler()
        End If
    End Sub

    Private Sub CtrlFirstPreviousNextLast1_agClickFirst() Handles CtrlFirstPreviousNextLast1.agClickFirst
        Me.ChangerEnregistrement(eDirection.Debut)
    End Sub

    Private Sub CtrlFirstPreviousNextLast1_agClickLast() Handles CtrlFirstPreviousNextLast1.agClickLast
        Me.ChangerEnregistrement(eDirection.Fin)
    End Sub

    Private Sub CtrlFirstPreviousNextLast1_agClickNext() Handles CtrlFirstPreviousNextLast1.agClickNext
        Me.ChangerEnregistrement(eDirection.Bas)
    End Sub

    Private Sub CtrlFirstPreviousNextLast1_agClickPrevious() Handles CtrlFirstPreviousNextLast1.agClickPrevious
        Me.ChangerEnregistrement(eDirection.Haut)
    End Sub
    Private Sub CtrlPreviewPrint1_agPreviewClick() Handles CtrlPreviewPrint1.agPreviewClick
        Me.Print(True)
    End Sub
    Private Sub CtrlPreviewPrint1_agPrintClick() Handles CtrlPreviewPrint1.agPrintClick
        Me.Print(False)
    End Sub
    ''' <summary>
    ''' Opens frmEditionEcrituresType in preview or print mode and shows it only if it reports
    ''' records; it is disposed either way, and exceptions are displayed.
    ''' </summary>
    Private Sub Print(ByVal WithPreview As Boolean)
        Try
            Dim f As New frmEditionEcrituresType(IIf(WithPreview, OutilsReport.eModeImpression.Apercu, OutilsReport.eModeImpression.Impression), Me)
            If Not f.NoRecord Then
                f.ShowDialog()
            End If
            f.Dispose()
        Catch ex As Exception
            AfficherException(ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' All four menu items share Print; the two variants of each differ only in which menu holds
    ''' them.
    ''' </summary>
    Private Sub PrevisualiserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrevisualiserToolStripMenuItem.Click
        Me.Print(True)
    End Sub

    Private Sub Previsualiser2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Previsualiser2ToolStripMenuItem.Click
        Me.Print(True)
    End Sub

    Private Sub ImprimerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImprimerToolStripMenuItem.Click
        Me.Print(False)
    End Sub

    Private Sub Imprimer2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Imprimer2ToolStripMenuItem.Click
        Me.Print(False)
    End Sub

    ''' <summary>
    ''' On a change of account, CTP takes the account's treasury value only if CTP is empty, and PCT
    ''' takes the account's percentage only if it is still "0". The Activer rules run after these
    ''' defaults, so they can override them (CTP forced to "9", for example).
    ''' </summary>
    Private Sub ctrlCPT_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles ctrlCPT.agSaisieTerminee
        Static oldErreur As String = ""

        If Not Me.m_etatsaisie = eEtatSaisie.NonCommencee Then
            OutilsEcran.Erreur(Erreur, oldErreur, Me.ErrorProvider1, Ctrl)
            If ValeurModifiee Then

                '//---------------------------------------------
                If Me.CtrlCTP.agValue = "" Then
                    Me.CtrlCTP.agValue = Me.ctrlCPT.agCompteTresorerie
                End If
                If Me.ctrlPCT.agValue = "0" Then Me.ctrlPCT.agValue = CStr(Me.ctrlCPT.agPourcentProf)
                Me.ActiverCTP()
                Me.ActiverPCT()
                Me.ActiverBQE()
                '//-------------------------------

                '//Une modif ( autre que l'enregistrement  affiché ) est entrée -> on active le bouton ENREGISTRER
                Me.m_saisieEC = True
            End If
            oldErreur = Erreur
        Else
            oldErreur = ""

        End If
    End Sub


    ''' <summary>
    ''' BQE depends on the CTP value, so its rule is re-applied whenever CTP changes.
    ''' </summary>
    Private Sub CtrlCTP_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles CtrlCTP.agSaisieTerminee
        Static oldErreur As String = ""

        If Not Me.m_etatsaisie = eEtatSaisie.NonCommencee Then
            OutilsEcran.Erreur(Erreur, oldErreur, Me.ErrorProvider1, Ctrl)

            If ValeurModifiee Then
                Me.ActiverBQE()
                Me.m_saisieEC = True
            End If

            oldErreur = Erreur

        Else
            oldErreur = ""

        End If


    End Sub
    ''' <summary>
    ''' Errors are checked only when the value changed. A valid 120 is turned into Err00011, and an
    ''' emptied field is put back to "0".
    ''' </summary>
    Private Sub ctrlPCT_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles ctrlPCT.agSaisieTerminee
        Static oldErreur As String = ""

        If Not Me.m_etatsaisie = eEtatSaisie.NonCommencee Then

            If ValeurModifiee Then
                If Erreur = "" And VideDonneZero(Me.ctrlPCT.agValue) > 100 Then Erreur = Ressources.LireChaine("Err00011", False) 'Le pourcentage doit être entre 0 et 100.
                OutilsEcran.Erreur(Erreur, oldErreur, Me.ErrorProvider1, Ctrl)
                If Me.ctrlPCT.agValue = "" Then Me.ctrlPCT.agValue = "0"
                Me.m_saisieEC = True

            End If

            oldErreur = Erreur

        Else
            oldErreur = ""

        End If

    End Sub
    ''' <summary>
    ''' Unlike the other fields, errors are shown only when the value actually changed.
    ''' </summary>
    Private Sub ctrlBQE_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles ctrlBQE.agSaisieTerminee
        Static oldErreur As String = ""

        If Not Me.m_etatsaisie = eEtatSaisie.NonCommencee Then

            If ValeurModifiee Then
                OutilsEcran.Erreur(Erreur, oldErreur, Me.ErrorProvider1, Ctrl)
                Me.m_saisieEC = True

            End If

            oldErreur = Erreur

        Else
            oldErreur = ""

        End If

    End Sub
    ''' <summary>
    ''' Accounts with agPasDeReglement or rubrique "90" lock CTP at "9"; any other account unlocks
    ''' it but keeps its value.
    ''' </summary>
    Private Sub ActiverCTP()
        '//120 Début 
        If Me.ctrlCPT.agPasDeReglement Or Me.ctrlCPT.agRubriqueCompte = "90" Then
            Me.CtrlCTP.agValue = "9"
            Me.CtrlCTP.Enabled = False
        Else
            Me.CtrlCTP.Enabled = True
        End If
        '//120 Fin 

    End Sub
    ''' <summary>
    ''' REC accounts lock the percentage: rubrique "70" gives 0 and "40" gives 100. For other types,
    ''' a rubrique such as "62" locks it at 0, and anything else leaves it editable.
    ''' </summary>
    Private Sub ActiverPCT()
        '//120 début
        If Me.ctrlCPT.agTypeCompte = "REC" Then
            ctrlPCT.Enabled = False
            If Microsoft.VisualBasic.Strings.Left(Me.ctrlCPT.agRubriqueCompte, 1) = "7" Then
                Me.ctrlPCT.agValue = "0"
            Else
                Me.ctrlPCT.agValue = "100"
            End If

        ElseIf Microsoft.VisualBasic.Strings.Left(Me.ctrlCPT.agRubriqueCompte, 1) = "6" Then
            ctrlPCT.Enabled = False
            Me.ctrlPCT.agValue = "0"

        Else
            ctrlPCT.Enabled = True

        End If
        '//120 Fin

    End Sub
    ''' <summary>
    ''' BQE is editable only for a REC account with CTP "6"; otherwise it is cleared and locked, so
    ''' Enregistrer stores an empty BQE.
    ''' </summary>
    Private Sub ActiverBQE()
        '//120 Début 
        If Me.ctrlCPT.agTypeCompte = "REC" And Me.CtrlCTP.agValue = "6" Then
            Me.ctrlBQE.Enabled = True
        Else
            Me.ctrlBQE.Enabled = False
            Me.ctrlBQE.agValue = ""
        End If
        '//120 Fin 
    End Sub

End Class
