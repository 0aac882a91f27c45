Imports Valreren.Kernel
Imports Valreren.Kernel.Outils
Imports Valreren.Kernel.OutilsBD
Imports Valreren.Kernel.OutilsConv
Imports Valreren.Kernel.OutilsEcran
Imports Valreren.Kernel.OutilsGrille
Imports Valreren.Kernel.Params
Imports Valreren.Kernel.Protection

''' <summary>
''' cette fiche permet de préparer les encaissements en banque, soit par remise de chèques, soit par remise sur carte bleue
''' </summary>
''' <remarks></remarks>
Public Class frmRemiseEnBanque
    Inherits modTooltipAide

    Private PremierChargement As Boolean = True
    Private IsReady As Boolean = False
    Private GridOK As Boolean = False
    Private m_tablerecherche As New DataTable
    Private m_adapter As OleDb.OleDbDataAdapter   'permet de renvoyer les éléments de la table vers la base de données
    Private m_idEC As Integer
    Private m_total As Double = 0
    Private m_cumul As Double = 0
    Private m_nbsel As Integer = 0
    ''' <summary>
    ''' -1 means no row is remembered; m_idEC 0 means no ID.
    ''' </summary>
    Private m_indexEC As Integer = -1
    ''' <summary>
    ''' State of the flag before the last change.
    ''' </summary>
    Private m_cetaitselectionne As Boolean   ' variable stockant l'état précédent du statut de l'écriture sélectionnée

#Region "Fenêtre"
    Private Sub frmRemiseEnBanque_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click

    End Sub

    Private Sub frmRemiseEnBanque_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Column widths are saved on closing and read back by ChargerParametrageColonnes.
        SauverParametrageColonnes(dg)
        DefinirZoneMessage()
    End Sub

    Private Sub frmRemiseEnBanque_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'tooltip
        MyBase.InitialiserModele(ToolTip1, HelpProvider1)
        'mise en forme des controles de l'écran
        ChangerLook(Me)
        ChangerTaille(Me, True, False)
        ' Escape triggers the exit button.
        Me.CancelButton = CtrlExit1.btnExit
        ChangerTitre(Me, "Titre00073")
        DefinirZoneMessage("Status00002")

        'préparation de la date par défaut sur la date du jour
        If iUtilisateur.Numero = 0 Then
            ' User number 0 gets 31 December of the current exercise year.
            cDAT.agDateValue = New DateTime(iUtilisateur.ExerciceEC, 12, 31)
        ElseIf cbREM.SelectedIndex = 1 And LireParametre(iUtilisateur.Base, "agfsys6", "VAF", "REMISECBPARDATE") = 1 Then
            ' on determine la premiere date de CB
            cDAT.agDateValue = RemiseEnBanque_determinepremieredatecb(New Date(Now.Year, Now.Month, Now.Day))
        Else
            cDAT.agDateValue = New DateTime(Now.Year, Now.Month, Now.Day)
        End If

        'préparation de la grille
        InitialiserDataview(dg, ToolTip1)
        dg.AutoGenerateColumns = False

        PreparerTableau()

        'On prépare les messages d'erreurs, tout d'abord en les effaçant toutes
        EffacerErreurs()

        'association des tooltip avec les controles
        ToolTip1.SetToolTip(cDAT.Saisie, ToolTip1.GetToolTip(cDAT))
        ToolTip1.SetToolTip(btnModifier.Button1, ToolTip1.GetToolTip(btnModifier))
        ToolTip1.SetToolTip(btnContinuer.Button1, ToolTip1.GetToolTip(btnContinuer))
        ToolTip1.SetToolTip(dg, Ressources.LireChaine("Tooltip00014", False))

        ' Setting the index raises cbREM_SelectedIndexChanged, which starts the first search;
        ' PremierChargement is still True, so no confirmation is asked.
        cbREM.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Returns the oldest card entry dated up to datedefaut, or datedefaut itself when none is
    ''' older or the query fails. Example: default 15/03 with rows 02/03 and 05/03 gives 02/03.
    ''' </summary>
    Private Function RemiseEnBanque_determinepremieredatecb(ByVal datedefaut As Date) As Date
        Dim dateavant As Date = datedefaut
        Dim table As New DataTable
        Dim adapter As OleDb.OleDbDataAdapter
        Dim req As String = "SELECT FLA,ENC,DAT,BQE,LIB,MTE,CPT,REF,PNT,ID FROM agfbro where CTP='7' and TYP<>'D' and MON = '2' and DAT<=" & Date2DateSQL(datedefaut)
        req = req & " ORDER BY DAT"
        Try
            adapter = New OleDb.OleDbDataAdapter(req, iUtilisateur.Base)
            adapter.Fill(table)
            For Each row As DataRow In table.Rows
                If Not IsDBNull(row.Item("DAT")) Then
                    ' Rows are sorted by DAT, so the first non-null date is the minimum; any later
                    ' row is not older, and the loop stops there.
                    If dateavant > row.Item("DAT") Then
                        dateavant = row.Item("DAT")
                    Else
                        Exit For
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
        Return dateavant
    End Function

    Private Sub frmRemiseEnBanque_TooltipActivationChange(ByVal Etat As Boolean) Handles Me.agTooltipActivationChange
        cDAT.ToolTip1.Active = Etat
        CtrlExit1.ToolTip1.Active = Etat
        ctrlSelection.ToolTip1.Active = Etat
        btnModifier.ToolTip1.Active = Etat
        btnContinuer.ToolTip1.Active = Etat
        ToolTip1.Active = Etat
    End Sub

    Private Sub frmRemiseEnBanque_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' 295 is the window height matching the designer layout; any extra height goes to the grid
        ' and moves the bottom controls down. Smaller heights keep the designer layout.
        Dim h As Integer = Me.Height - 295
        If h > 0 Then
            dg.Height = 164 + h
            CtrlExit1.Top = 210 + h
            ctrlSelection.Top = CtrlExit1.Top
            btnContinuer.Top = CtrlExit1.Top
            btnModifier.Top = CtrlExit1.Top
            lblTOT.Top = 210 + h
            lblCUMUL.Top = 224 + h
            lblNBRE.Top = 238 + h
            txtTOT.Top = 210 + h
            txtCUMUL.Top = 224 + h
            txtNBRE.Top = 238 + h
            lblSelection.Top = 206 + h
        End If
    End Sub

    Private Sub frmRemiseEnBanque_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' intercepter ici les touches qui ne sont pas traitées dans les controles de l'écran
        If Me.ActiveControl.Name.ToLower <> "dg" Then TraiterKeyDown(sender, e)
    End Sub

    Private Sub frmRemiseEnBanque_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' intercepter ici les touches qui ne sont pas traitées dans les controles de l'écran
        TraiterKeyPress(sender, e)
    End Sub
#End Region

#Region "Préparation des Tableaux"
    Private Sub PreparerTableau()
        ' on vide le tableau de recherche
        Dim adapter As New OleDb.OleDbDataAdapter("SELECT FLA,ENC,DAT,BQE,LIB,MTE,CPT,REF,PNT,ID FROM agfbro where ID < 0", iUtilisateur.Base)
        ' Fills the column layout so the grid can bind before the first search; rows come from
        ' TimerRecherche_Tick.
        adapter.Fill(m_tablerecherche)
        ' Default order of the list: by date, then by ID.
        m_tablerecherche.DefaultView.Sort = "DAT, ID"

        dg.DataSource = m_tablerecherche


        If Not GridOK Then
            GridOK = True
            ' Default widths, one per grid column in designer order, used when no saved layout
            ' exists.
            Dim TB() As Integer = {21, 66, 68, 77, 197, 81, 48, 89, 89, 40}
            ChargerParametrageColonnes(dg, TB)
        End If
        IsReady = True
    End Sub
#End Region

#Region "Evènements des contrôles"
    Private Sub EffacerErreurs()
        With ErrorProvider1
            .SetError(cDAT, "")
        End With
    End Sub

    Private Sub cdat_agSaisieTerminee(ByVal Ctrl As Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) _
    Handles cDAT.agSaisieTerminee
        ' Static, so the previous error survives between calls and the error display can be
        ' updated.
        Static AncienneErreur As String = ""

        ' traite la gestion des messages d'erreur pour les contrôles
        Valreren.Kernel.OutilsEcran.Erreur(Erreur, AncienneErreur, ErrorProvider1, Ctrl)

        ' An error or a changed date saves the current flags, then starts a new search.
        If Erreur <> "" Or ValeurModifiee Then
            Sauvegarder()
            TimerRecherche.Enabled = True
        End If

        AncienneErreur = Erreur
    End Sub
#End Region

#Region "Verrouillage/Déverrouillage à la demande de l'utilisateur"
    ''' <summary>
    ''' surligner en bleu les lignes verrouillées pour la remise en cours
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dg_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) _
    Handles dg.CellFormatting
        ' affiche la case flag en vert
        If e.ColumnIndex = 0 Then
            e.CellStyle.ForeColor = System.Drawing.Color.Green
        End If
        'affiche en bleu ce qui est selectionné
        If DBnullDonneVide(dg.Rows(e.RowIndex).Cells(0).Value).Trim <> "" Then
            e.CellStyle.BackColor = System.Drawing.Color.LightCyan
        End If
        ' Column 5 is MTE; negative amounts stay red even when the row is selected.
        If e.ColumnIndex = 5 Then
            If DBnullDonneDoubleZero(dg.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) < 0 Then
                e.CellStyle.ForeColor = Color.Red
                e.CellStyle.SelectionForeColor = Color.Red
            End If
        End If
    End Sub
#End Region

#Region "Fermeture de fenêtre"
    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick
        ConfirmerGarderSelection()
        Me.Close()
    End Sub
#End Region

#Region "Recherche"
    Private Sub TimerRecherche_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerRecherche.Tick
        ' The timer only defers the search; disabling it first makes each request run once.
        TimerRecherche.Enabled = False
        PremierChargement = False

        ' sauvegarde de l'index de la ligne
        m_indexEC = -1
        m_idEC = 0

        'On force ici la vérification des différentes saisies de l'utilisateur, c'est à dire qu'on vérifie si le contenu
        'a été modifié depuis le dernier lostfocus.
        cDAT.agVerifierSaisie(True, True)

        ' en cas d'erreur de saisie, il est inutile de poursuivre.
        Application.DoEvents()
        ' On an input error the list is emptied so no stale rows remain selectable.
        If EnErreur(Me, ErrorProvider1) Then
            m_tablerecherche.Rows.Clear()
            Return
        End If

        Dim SQL As String = ""
        If cbREM.SelectedIndex = 0 Then
            AjouterWhere(SQL, "CTP = '6'")
            AjouterWhere(SQL, "(TYP <> 'D')")
            AjouterWhere(SQL, "MTE > 0")
            ' Cheques are due by their encashment date ENC, or by their entry date DAT when ENC is
            ' empty; only positive amounts are listed.
            AjouterWhere(SQL, "(ENC <= " & Date2DateSQL(cDAT.agDateValue) & ") OR (ENC is NULL and DAT <= " & Date2DateSQL(cDAT.agDateValue) & ")")
        Else
            AjouterWhere(SQL, "CTP = '7'")
            AjouterWhere(SQL, "(TYP <> 'D')")
            AjouterWhere(SQL, "DAT <= " & Date2DateSQL(cDAT.agDateValue))
        End If
        AjouterWhere(SQL, "MON = '2'")
        Me.Cursor = Cursors.WaitCursor
        ' on vide le tableau de recherche
        m_tablerecherche.Rows.Clear()

        'Chargement du tableau
        m_adapter = New OleDb.OleDbDataAdapter("SELECT FLA,ENC,DAT,BQE,LIB,MTE,CPT,REF,PNT,ID FROM agfbro" & SQL, iUtilisateur.Base)
        ' Generates the update commands that m_adapter.Update uses in Sauvegarder; the adapter is
        ' rebuilt on each search, so it always matches the current query.
        Dim objCB As New OleDb.OleDbCommandBuilder(m_adapter)
        m_adapter.Fill(m_tablerecherche)

        'modifier les dates d'encaissement égales à la date de saisie pour les mettre à nothing afin d'afficher une case vide
        m_total = 0
        Dim rowEC As DataRow
        For Each rowEC In m_tablerecherche.Rows
            If Not IsDBNull(rowEC.Item("ENC")) Then
                ' Changing ENC marks the row as modified, so the next m_adapter.Update in
                ' Sauvegarder sends this row back too, not only rows whose flag changed.
                If rowEC.Item("ENC") = rowEC.Item("DAT") Then
                    rowEC.Item("ENC") = Nothing
                End If
            End If
            ' The total covers every listed row, selected or not.
            m_total += rowEC.Item("MTE")
        Next rowEC

        'compter le nombre de cases cochées pour calculer le CUMUL et les afficher
        ActualiserSelection()

        'On n'affiche pas de ligne sélectionnée par défaut et la colonne DATE est triée par ordre décroissant
        dg.ClearSelection()
        AfficherColonneTriee(dg)

        Me.Cursor = Cursors.Default
        'On positionne et on donne le focus à la pemière ligne du tableau
        Try
            Me.ActiveControl = dg
            ' Failures while giving focus are ignored; the list stays loaded.
            If dg.Rows.Count > 0 Then
                dg.CurrentCell = dg.Rows(0).Cells(0)
                dg.Rows(0).Selected = True
            End If
        Catch ex As Exception
        End Try

        'tout selectionner par défaut pour les cartes bleues car elles sont remises le jour même
        If cbREM.SelectedIndex = 1 AndAlso LireParametre(iUtilisateur.Base, "agfsys6", "VAF", "REMISECBPARDATE") = 1 Then
            If cDAT.agDateValue = RemiseEnBanque_determinepremieredatecb(New Date(Now.Year, Now.Month, Now.Day)) Then
                ChangerSelectionTous(True)
                dg.Refresh()
            End If
        End If

    End Sub

    ''' <summary>
    ''' cette procédure permet de lancer l'écran de saisie des dépenses/recettes ou des actes suivant la nature de l'écriture
    ''' </summary>
    ''' <param name="ligneDG"></param>
    ''' <param name="colonneDG"></param>
    ''' <remarks></remarks>
    Private Sub ModifierEcriture(ByVal ligneDG As Integer, ByVal colonneDG As Integer)
        If ligneDG >= 0 Then
            Sauvegarder()
            Dim scrActive As Integer = 0
            ' Cell 9 is the hidden ID column; the index follows the designer's column order.
            m_idEC = dg.Rows(ligneDG).Cells(9).Value
            Dim type As String = LireElement("select TYP from AGFBRO where ID = " & m_idEC, iUtilisateur.Base)

            Select Case type
                Case "A"
                    ' lancement de la fenetre de saisie d'un acte
                    scrActive = 0
                    ' Maps the clicked grid column to the field focused in the edit screen; 0,
                    ' sent from the keyboard and the button, keeps the default field.
                    Select Case colonneDG
                        Case 1 : scrActive = 12 'reference
                        Case 2 : scrActive = 13 ' nom
                        Case 3 : scrActive = 11 'date
                        Case 4 : scrActive = 0  'Banque
                        Case 5 : scrActive = 5  'lot
                        Case 6 : scrActive = 8  'règlement
                        Case 7 : scrActive = 1  'montant
                        Case 9 : scrActive = 10  'COMPTE
                    End Select
                    Dim frm As New frmSaisieActes(New Date(Now.Year, Now.Month, Now.Day), m_idEC, scrActive)
                    frm.MdiParent = Me.MdiParent
                    Me.Visible = False
                    ' DetailOK shows this form again and reloads when an entry was changed.
                    AddHandler frm.agSaisieTerminee, AddressOf DetailOK
                    frm.Show()
                Case "D", "R"
                    ' lancement de la fenetre de saisie d'une dépense ou une recette
                    scrActive = 1
                    Select Case colonneDG
                        Case 1 : scrActive = 10 'reference
                        Case 2 : scrActive = 0 ' nom
                        Case 3 : scrActive = 9 'Compte
                        Case 4 : scrActive = 1  'date
                        Case 5 : scrActive = 3  'Nature
                        Case 6 : scrActive = 5  'règlement
                        Case 7 : scrActive = 2  'montant
                    End Select
                    Dim frm As New frmSaisieDepensesRecettes(IIf(type = "D", frmSaisieDepensesRecettes.eMODE.Depenses, frmSaisieDepensesRecettes.eMODE.Recettes), New Date(Now.Year, Now.Month, Now.Day), m_idEC, scrActive)
                    frm.MdiParent = Me.MdiParent
                    Me.Visible = False
                    AddHandler frm.agSaisieTerminee, AddressOf DetailOK
                    frm.Show()
            End Select

        End If
    End Sub

    Private Sub DetailOK(ByVal DernierIdModifie As Integer)
        Me.Visible = True
        Dim indexmemorise As Integer = m_indexEC
        If DernierIdModifie <> 0 Then
            ' modifier le tableau avec le dernieridmodifie

            'ce déclencheur aggrave le problème du filtre : tout recharger apres chaque écernmeent : long et incommode. Il faut améliorer en place.
            TimerRecherche.Enabled = True
            ' Called directly for an immediate reload; the handler disables the timer first, so it
            ' does not fire again.
            TimerRecherche_Tick(Me, New EventArgs)
        End If
        dg.ClearSelection()
        Me.ActiveControl = dg
    End Sub
#End Region

#Region "Gestion de la DG"

    Private Sub dg_KeyDown(sender As Object, e As KeyEventArgs) Handles dg.KeyDown
        ' Ctrl+Enter edits the row. Enter or S flags it (S also moves down). Space or Delete
        ' clears it and moves down.
        If e.Control And e.KeyCode = Keys.Enter Then
            If dg.SelectedRows.Count > 0 Then ModifierEcriture(dg.SelectedRows(0).Index, 0)
        Else
            Dim ancienflag As String ' flag de l'enreg avant le changement
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.S Then
                If dg.SelectedRows.Count > 0 Then
                    ancienflag = dg.SelectedRows(0).Cells(0).Value
                    dg.SelectedRows(0).Cells(0).Value = iCompta.CaractereSelection
                    ActualiserSelection()
                    If e.KeyCode <> Keys.Enter Then
                        ' SendKeys is asynchronous, so the move down happens after this handler
                        ' returns.
                        SendKeys.Send("{DOWN}")
                    End If
                    ActualiserSelection()
                    dg.ClearSelection()
                End If
            End If
            If e.KeyCode = Keys.Space Or e.KeyCode = Keys.Delete Then
                If dg.SelectedRows.Count > 0 Then
                    ancienflag = dg.SelectedRows(0).Cells(0).Value
                    dg.SelectedRows(0).Cells(0).Value = ""
                    SendKeys.Send("{DOWN}")
                    ActualiserSelection()
                    dg.ClearSelection()
                End If
            End If
        End If
    End Sub
#End Region

#Region "Gestion de la Sélection"
    Private Sub cbREM_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbREM.SelectedIndexChanged
        ' Before the first search there is nothing selected to confirm.
        If Not PremierChargement Then
            ConfirmerGarderSelection()
        End If

        ' remise en banque par carte et remise unique par date : choisir automatiquement la premiere date sauf si l'utilisateur a determiné une autre date
        If cbREM.SelectedIndex = 1 And LireParametre(iUtilisateur.Base, "agfsys6", "VAF", "REMISECBPARDATE") = 1 And cDAT.agDateValue = New DateTime(Now.Year, Now.Month, Now.Day) Then
            cDAT.agDateValue = RemiseEnBanque_determinepremieredatecb(New Date(Now.Year, Now.Month, Now.Day))
        End If

        TimerRecherche.Enabled = True
    End Sub

    Private Sub ConfirmerGarderSelection()
        ' verifier si l'utilisateur veut démarquer toutes les lignes cochées
        If CompterLignesSelectionnees() > 0 Then
            ' Answering No clears every flag; Sauvegarder then writes the cleared flags back. Yes
            ' keeps them stored.
            If Confirmer(, "Titre00074", , "Msg000053", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                Dim row As DataRow
                For Each row In m_tablerecherche.Rows
                    row.Item("FLA") = ""
                Next row
            End If
        End If
        Sauvegarder()
    End Sub



    Private Sub Sauvegarder()
        'sauvegarde des données
        Try
            ' Writes the FLA changes made in the grid back to agfbro through the commands built in
            ' TimerRecherche_Tick.
            m_adapter.Update(m_tablerecherche)

            'au cours de l'utilisation nous avons utilisé le flag pour indiquer les écritures verrouillées par cet enregistrement
            'mais en quittant la fiche, ces écritures ne sont plus verrouillées donc il nous faut déverrouiller toutes les écritures
            'qui auraient été verrouillées et qui ne seront pas remises en banque par cette utilisation de la tâche de remise en banque
            ' ce qui suit désélectionne les dernieres saisis qui étaient selectionnées mais finalement non traitées
            Dim where As String = ""
            ' Clears the flags on entries of the current kind dated after the deposit date; they
            ' are outside the list, so they cannot be deposited in this run and must not stay
            ' marked.
            If cbREM.SelectedIndex = 0 Then
                AjouterWhere(where, "CTP = '6'")
                AjouterWhere(where, "(ENC > " & Date2DateSQL(cDAT.agDateValue) & ") OR (ENC is NULL and DAT > " & Date2DateSQL(cDAT.agDateValue) & ")")
                Dim cmd As New OleDb.OleDbCommand("update AGFBRO set FLA = '' " & where, iUtilisateur.Base)
                cmd.ExecuteNonQuery()
            ElseIf cbREM.SelectedIndex = 1 Then
                AjouterWhere(where, "CTP = '7'")
                AjouterWhere(where, "DAT > " & Date2DateSQL(cDAT.agDateValue))
                Dim cmd As New OleDb.OleDbCommand("update AGFBRO set FLA = '' " & where, iUtilisateur.Base)
                cmd.ExecuteNonQuery()
            End If

        Catch ex As Exception
            AfficherException(ex)
        End Try
    End Sub

    Private Sub btnModifier_agClick() Handles btnModifier.agClick
        'modifier ici la ligne qui est sélectionnée dans le tableau
        ' cet évènement reste actif même si le clic se produit avec la ligne du au Verrouillage/Deverrouillage à la demande de l'utilisateur
        ' donc il suffit ici d'utiliser le index stocké par le click de souris sur la colonne Verrouillage/Deverrouillage pour modifier
        ' m_indexEC ou  m_idEC
        If dg.SelectedRows.Count > 0 Then
            m_indexEC = dg.SelectedRows(0).Index
            ModifierEcriture(m_indexEC, 0)
        Else
            ' With no selected row, falls back to the row remembered by the last click.
            If m_indexEC <> -1 Then
                ModifierEcriture(m_indexEC, 0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Also sets m_nbsel and m_cumul, which ActualiserSelection and btnContinuer_agClick read
    ''' afterwards.
    ''' </summary>
    Private Function CompterLignesSelectionnees() As Integer
        'compte les lignes selectionnées pour la remise en banque et calcule le montant global
        m_nbsel = 0
        m_cumul = 0
        Dim ec As DataRow
        For Each ec In m_tablerecherche.Rows
            If ec.Item("FLA").ToString.Trim <> "" Then
                m_cumul += ec.Item("MTE")
                m_nbsel += 1
            End If
        Next ec
        Return m_nbsel
    End Function

    Private Sub ActualiserSelection()
        btnContinuer.Enabled = CompterLignesSelectionnees() > 0
        btnModifier.Enabled = dg.Rows.Count > 0 And m_indexEC <> -1
        ' The spaces in the pattern split the integer part into groups of three, so 1234567.5
        ' shows as 1 234 567 followed by the decimals and €.
        txtTOT.Text = Format(m_total, "### ### ### ##0.00 €")
        txtCUMUL.Text = Format(m_cumul, "### ### ### ##0.00 €")
        ' The "n / rows" form is shown only once at least one entry is selected.
        If m_nbsel = 0 Then
            txtNBRE.Text = m_nbsel & "   "
        Else
            txtNBRE.Text = m_nbsel & " / " & dg.Rows.Count & "   "
        End If
    End Sub


    Private Sub ctrlSelection_agBouton1Click() Handles ctrlSelection.agBouton1Click
        ' effectuer ici le traitement correspondant à la sélection des lignes du DG
        ChangerSelectionTous(True)
        dg.Refresh()
    End Sub

    Private Sub ctrlSelection_agBouton2Click() Handles ctrlSelection.agBouton2Click
        ' effectuer ici le traitement correspondant à la dé-sélection  des lignes du DG
        ChangerSelectionTous(False)
        dg.Refresh()
    End Sub

    Private Sub ChangerSelectionTous(ByVal b As Boolean)

        'cocher toutes les cases dans la colonne flag
        Dim ec As DataRow
        For Each ec In m_tablerecherche.Rows
            ' Rows already in the wanted state are skipped so they are not rewritten and stay out
            ' of the next Update.
            If ec.Item("FLA") <> IIf(b, iCompta.CaractereSelection, "") Then
                ec.Item("FLA") = IIf(b, iCompta.CaractereSelection, "")
            End If
        Next ec

        'modifier le compteur de selection
        ' Recalculer le total et cumul des lignes selectionnées et 
        ' afficher le total de selection des lignes
        ActualiserSelection()

    End Sub
#End Region

#Region "Continuer Remise en Banque"

    Private Sub btnContinuer_agClick() Handles btnContinuer.agClick
        If VerifierLimite(eTypeLimite.NbEcrituresGenerees, "Err00082") Then Return

        Dim datelimite As Date = Date.MinValue
        For Each ec As DataRow In m_tablerecherche.Rows
            If ec.Item("FLA").ToString.Trim <> "" Then
                'détermine la date la plus ancienne des dates de chèques si on est en remise en banque des chèques, sinon et exprès du cheque, rechercher la date la plus ancienne
                Dim datecheque As Date = ec.Item(IIf(cbREM.SelectedIndex <> 0 Or IsDBNull(ec.Item("ENC")), "DAT", "ENC"))
                If datelimite = Date.MinValue Or datecheque < datelimite Then datelimite = datecheque

            End If
        Next


        'si la date de remise en banque est > de plus de 14 jours par rapport à la date du plus vieux chèque alors :
        If cDAT.agDateValue > DateAdd(DateInterval.Day, 14, datelimite) Then
            If Confirmer(, "MsgAttention", , "Msg000054", MsgBoxStyle.YesNo + MsgBoxStyle.Critical) <> MsgBoxResult.Yes Then Return
        End If
        ' Flags are saved before the next screen opens; it receives only the kind, date, count and
        ' amount.
        Sauvegarder()
        Dim t As String = Ressources.LireChaine("", False) & " (" & cbREM.Text & ")"
        ' "6" for cheques and "7" for cards, the same CTP values used in the queries.
        Dim frm As New frmRemiseEnBanqueSuite(cbREM.Text, cDAT.agDateValue, m_nbsel, m_cumul, IIf(cbREM.SelectedIndex = 0, "6", "7"))
        frm.MdiParent = Me.MdiParent
        Me.Visible = False
        AddHandler frm.agRemiseTerminee, AddressOf RemiseTerminee
        frm.Show()
    End Sub

    Private Sub RemiseTerminee(ByVal RemiseValidee As Boolean, Optional ByVal cptetreso As Integer = 0)
        If RemiseValidee Then
            ' With fee entry enabled, this form stays hidden until RemiseavecfraisTerminee shows
            ' it again and reloads.
            If cbREM.SelectedIndex = 1 And LireParametre(iUtilisateur.Base, "agfsys6", "VAF", "SAISIEFRAISCB") = 1 Then
                ' la remise par CB génère une commission sur frais bancaires
                ' saisie de la commission
                Dim montant As Single = 100
                Dim frm As New frmSaisieDepensesRecettes("", cDAT.agDateValue, Ressources.LireChaine("Lib00178"), montant, frmSaisieDepensesRecettes.eMODE.fraisremiseCB, "", False, cptetreso)
                frm.MdiParent = Me.MdiParent
                AddHandler frm.remiseavecfraisterminee, AddressOf RemiseavecfraisTerminee
                frm.Show()
            Else
                Me.Visible = True
                If cbREM.SelectedIndex = 1 And LireParametre(iUtilisateur.Base, "agfsys6", "VAF", "REMISECBPARDATE") = 1 Then
                    ' on determine la premiere date de CB
                    cDAT.agDateValue = RemiseEnBanque_determinepremieredatecb(New Date(Now.Year, Now.Month, Now.Day))
                End If

                TimerRecherche.Enabled = True
            End If
        Else
            ' A cancelled deposit shows the form again without reloading.
            Me.Visible = True
        End If
    End Sub

    Private Sub RemiseavecfraisTerminee(ByVal RemiseValidee As Boolean)
        Me.Visible = True
        If RemiseValidee Then
            If cbREM.SelectedIndex = 1 And LireParametre(iUtilisateur.Base, "agfsys6", "VAF", "REMISECBPARDATE") = 1 Then
                ' on determine la premiere date de CB
                cDAT.agDateValue = RemiseEnBanque_determinepremieredatecb(New Date(Now.Year, Now.Month, Now.Day))
            End If

            TimerRecherche.Enabled = True
        End If
    End Sub


#End Region


    Private Sub dg_KeyUp(sender As Object, e As KeyEventArgs) Handles dg.KeyUp
        m_idEC = IDselectionne(dg)
    End Sub

    Private Sub dg_Sorted(sender As Object, e As EventArgs) Handles dg.Sorted
        AfficherColonneTriee(dg)
        ' Sorting changes row indexes, so the row is found again by its ID.
        If m_idEC > 0 Then SelectionnerID(dg, m_idEC)
    End Sub

    Private Sub dg_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dg.CellMouseClick
        If e.RowIndex <> -1 Then
            m_idEC = IDselectionne(dg)
        End If

        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' déclencher ici l'évènement pour modifier l'écriture
            If e.RowIndex <> -1 Then
                m_indexEC = e.RowIndex
                ' The current cell is set before opening the edit screen and set again afterwards,
                ' so the clicked cell stays current.
                dg.CurrentCell = dg.Rows(e.RowIndex).Cells(e.ColumnIndex)
                dg.ClearSelection()
                ModifierEcriture(e.RowIndex, e.ColumnIndex)
                dg.CurrentCell = dg.Rows(e.RowIndex).Cells(e.ColumnIndex)
            End If
        Else
            ' verrouiller ou deverrouiller en cliquant sur la cellule flag
            If e.RowIndex <> -1 Then
                Dim ancienflag As String ' flag de l'enreg avant le changement
                ancienflag = dg.Rows(e.RowIndex).Cells(0).Value
                ' Any click other than a right click on a row toggles its flag, whichever column
                ' was clicked.
                dg.Rows(e.RowIndex).Cells(0).Value = IIf(ancienflag = "", iCompta.CaractereSelection, "")

                ' Remembered so btnModifier still knows the row after the selection is cleared.
                m_indexEC = e.RowIndex
                ActualiserSelection()
            End If
        End If
    End Sub

    Private Sub CtrlExit1_Load(sender As Object, e As EventArgs) Handles CtrlExit1.Load

    End Sub

    Private Sub btnContinuer_Load(sender As Object, e As EventArgs) Handles btnContinuer.Load

    End Sub

    Private Sub ctrlSelection_Load(sender As Object, e As EventArgs) Handles ctrlSelection.Load

    End Sub
End Class
