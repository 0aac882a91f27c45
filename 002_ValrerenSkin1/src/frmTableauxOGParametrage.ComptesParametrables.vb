' Keeps the excluded-account list of a PARAMOG setting in step with the thirteen OG24 account
' fields of the form, checks what the user types in the account and label fields, and passes the
' balance reset button on to ReinitialiserParametrage. ExclureComptesParametrables relies on
' m_AnciensComptesOG24, filled by StockerComptesParametrables while the fields still hold the
' codes last written. It strips those codes from CPTexclus and then adds the current ones through
' AjouterCompteExclus. RecupererPart reads an account's AGFPLC row to class it as PROF or PRIV.
' The entry handlers share one pattern: report or clear the field's error, pad account codes, then
' mark the form modified and call ActiverBoutons.
Imports Valreren.Kernel

Partial Public Class frmTableauxOGParametrage
    Inherits modTooltipAide

#Region "Déclaration et mémorisation de comptes"
    ''' <summary>
    ''' Takes a snapshot of the non-blank OG24 account codes into m_AnciensComptesOG24, clearing the
    ''' earlier snapshot first so codes from a previous call do not linger. Blank fields are
    ''' skipped, so the list may hold fewer than thirteen entries, and a code shared by two fields
    ''' appears twice.
    ''' </summary>
    Private Sub StockerComptesParametrables()
        m_AnciensComptesOG24.Clear()
        'OG24
        If c24DX.agValue <> "" Then m_AnciensComptesOG24.Add(c24DX.agValue)
        If c24EA.agValue <> "" Then m_AnciensComptesOG24.Add(c24EA.agValue)
        If c24ED.agValue <> "" Then m_AnciensComptesOG24.Add(c24ED.agValue)
        If c24EG.agValue <> "" Then m_AnciensComptesOG24.Add(c24EG.agValue)
        If c24EN.agValue <> "" Then m_AnciensComptesOG24.Add(c24EN.agValue)
        If c24ER.agValue <> "" Then m_AnciensComptesOG24.Add(c24ER.agValue)
        If c24EU.agValue <> "" Then m_AnciensComptesOG24.Add(c24EU.agValue)
        If c24FA.agValue <> "" Then m_AnciensComptesOG24.Add(c24FA.agValue)
        If c24FD1.agValue <> "" Then m_AnciensComptesOG24.Add(c24FD1.agValue)
        If c24FD2.agValue <> "" Then m_AnciensComptesOG24.Add(c24FD2.agValue)
        If c24FD3.agValue <> "" Then m_AnciensComptesOG24.Add(c24FD3.agValue)
        If c24FK.agValue <> "" Then m_AnciensComptesOG24.Add(c24FK.agValue)
        If c24FR.agValue <> "" Then m_AnciensComptesOG24.Add(c24FR.agValue)
    End Sub

    ''' <summary>
    ''' Rewrites the CPTexclus column of the PARAMOG row for the given Tableau and Donnee pair,
    ''' matched for the current chart code or the '*' wildcard. The old OG24 codes are taken out and
    ''' the current ones added, so entries put there by other means are kept. Errors from the query
    ''' or the update go to Outils.AfficherException and are not rethrown.
    ''' </summary>
    Private Sub ExclureComptesParametrables(ByVal Tableau As String, ByVal Param As String)
        Dim maDataAdapter As OleDb.OleDbDataAdapter
        Dim monCommandBuilder As OleDb.OleDbCommandBuilder
        Dim maDataTable As DataTable
        Dim LST0 As String, LST1 As String
        Dim TABLST As String()
        Dim a As String, b As String
        Try
            ' Tableau and Donnee go through positional OleDb parameters, which bind in the order
            ' of the question marks, so the two AddWithValue calls must stay in this order.
            maDataAdapter = New OleDb.OleDbDataAdapter("select * from PARAMOG where (PlanComptable = '" & Params.iCompta.PlanComptableAlpha & "' or PlanComptable = '*') and Tableau = ? and Donnee = ?", Params.iUtilisateur.Base)
            ' Nothing is turned into an empty string so each parameter always carries a value.
            maDataAdapter.SelectCommand.Parameters.AddWithValue("@Tableau", If(Tableau, ""))
            maDataAdapter.SelectCommand.Parameters.AddWithValue("@Donnee", If(Param, ""))
            ' The command builder supplies the UPDATE command that maDataAdapter.Update uses
            ' below; without it the write-back would have no command to run.
            monCommandBuilder = New OleDb.OleDbCommandBuilder(maDataAdapter)
            maDataTable = New DataTable
            maDataAdapter.Fill(maDataTable)
            ' With no matching row or with several, the table is left unchanged, so the Update
            ' below has nothing to write.
            If maDataTable.Rows.Count = 1 Then
                LST0 = OutilsConv.DBnullDonneVide(maDataTable.Rows(0)("CPTexclus"))
                ' Each old code is removed by plain text replacement, leaving empty slots between
                ' commas. Example: CPTexclus "401000,411000,512000" with old code "411000" becomes
                ' "401000,,512000".
                For Each a In m_AnciensComptesOG24
                    LST0 = LST0.Replace(a, "")
                Next
                LST1 = ""
                ' Splitting and rejoining drops the empty slots, so "401000,,512000" gives
                ' "401000,512000". Entries are tested trimmed but kept exactly as they were.
                TABLST = Split(LST0, ",")
                For Each b In TABLST
                    If b.Trim <> "" Then LST1 = LST1 + (IIf(LST1 <> "", ",", "") & b)
                Next
                ' Current OG24 codes are appended in field order, skipping blanks and codes
                ' already present. With c24DX set to "421000", the example ends as
                ' "401000,512000,421000".
                AjouterCompteExclus(LST1, c24DX.agValue)
                AjouterCompteExclus(LST1, c24EA.agValue)
                AjouterCompteExclus(LST1, c24ED.agValue)
                AjouterCompteExclus(LST1, c24EG.agValue)
                AjouterCompteExclus(LST1, c24EN.agValue)
                AjouterCompteExclus(LST1, c24ER.agValue)
                AjouterCompteExclus(LST1, c24EU.agValue)
                AjouterCompteExclus(LST1, c24FA.agValue)
                AjouterCompteExclus(LST1, c24FD1.agValue)
                AjouterCompteExclus(LST1, c24FD2.agValue)
                AjouterCompteExclus(LST1, c24FD3.agValue)
                AjouterCompteExclus(LST1, c24FK.agValue)
                AjouterCompteExclus(LST1, c24FR.agValue)
                ' An empty list is stored as DBNull rather than as an empty string.
                maDataTable.Rows(0)("CPTexclus") = OutilsConv.VideDonneDBnull(LST1)
            End If
            maDataAdapter.Update(maDataTable)
        Catch ex As Exception
            Outils.AfficherException(ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Appends cpt to the comma list held in result, which is passed ByRef so the caller's string
    ''' grows in place. A blank cpt is ignored, and presence is tested with Contains over the whole
    ''' joined text rather than entry by entry. Example: result "" and cpt "421000" gives "421000",
    ''' then "512000" gives "421000,512000".
    ''' </summary>
    Private Sub AjouterCompteExclus(ByRef result As String, ByVal cpt As String)
        If cpt.Trim <> "" Then
            If Not (result.Contains(cpt)) Then
                result = result + (IIf(result <> "", ",", "") & cpt)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Classes an account code as "PROF" when its AGFPLC row has RUB equal to "36". Otherwise it
    ''' returns "PRIV": for a blank code, which skips the query, for a code with no row, and for any
    ''' other RUB.
    ''' </summary>
    Private Function RecupererPart(ByVal cpt As String) As String
        Dim ret As String = "PRIV"
        If cpt.Trim = "" Then
            'Rien
        Else
            ' Apostrophes are doubled so the code stays inside the SQL string literal.
            Dim cptRow As DataRow = OutilsBD.LireLigne("select * from AGFPLC where code = '" & cpt.Replace("'", "''") & "'", Params.iUtilisateur.Base, Nothing)
            If Not IsNothing(cptRow) Then
                If cptRow("RUB") = "36" Then
                    ret = "PROF"
                End If
            End If
        End If
        Return ret
    End Function

#End Region

#Region "Contrôle des saisies"
    ''' <summary>
    ''' Static ErreurPrec keeps, for this handler alone, the error from its previous call.
    ''' OutilsEcran.Erreur receives the new error and the last one along with ErrorProvider1 and the
    ''' control. ErreurPrec is updated last so the next call compares against this one.
    ''' </summary>
    Private Sub cCTP0_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cCTP0.agSaisieTerminee
        Static ErreurPrec As String = ""
        OutilsEcran.Erreur(Erreur, ErreurPrec, Me.ErrorProvider1, Ctrl)
        If ValeurModifiee Then
            If cCTP0.agValue.Trim <> "" Then
                ' Account codes shorter than six characters get trailing zeros, so "411" becomes
                ' "411000". PadRight never cuts, so a code of six or more characters stays as
                ' typed, and a blank field stays blank.
                cCTP0.agValue = cCTP0.agValue.PadRight(6, "0"c)
            End If
            ' Any change, even clearing the field, marks the form as modified before
            ' ActiverBoutons runs.
            m_Modifie = True : ActiverBoutons()
        End If
        ErreurPrec = Erreur
    End Sub

    ''' <summary>
    ''' Label fields get the same error handling as account fields, but no padding.
    ''' </summary>
    Private Sub cLIB0_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cLIB0.agSaisieTerminee
        Static ErreurPrec As String = ""
        OutilsEcran.Erreur(Erreur, ErreurPrec, Me.ErrorProvider1, Ctrl)
        ' In this single-line If both statements after Then are conditional, so ActiverBoutons
        ' runs only when the value changed.
        If ValeurModifiee Then m_Modifie = True : ActiverBoutons()
        ErreurPrec = Erreur
    End Sub

    Private Sub cCTP1_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cCTP1.agSaisieTerminee
        Static ErreurPrec As String = ""
        OutilsEcran.Erreur(Erreur, ErreurPrec, Me.ErrorProvider1, Ctrl)
        If ValeurModifiee Then
            If cCTP1.agValue.Trim <> "" Then
                cCTP1.agValue = cCTP1.agValue.PadRight(6, "0"c)
            End If
            m_Modifie = True : ActiverBoutons()
        End If
        ErreurPrec = Erreur
    End Sub

    Private Sub cLIB1_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cLIB1.agSaisieTerminee
        Static ErreurPrec As String = ""
        OutilsEcran.Erreur(Erreur, ErreurPrec, Me.ErrorProvider1, Ctrl)
        If ValeurModifiee Then m_Modifie = True : ActiverBoutons()
        ErreurPrec = Erreur
    End Sub

    Private Sub cCTP2_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cCTP2.agSaisieTerminee
        Static ErreurPrec As String = ""
        OutilsEcran.Erreur(Erreur, ErreurPrec, Me.ErrorProvider1, Ctrl)
        If ValeurModifiee Then
            If cCTP2.agValue.Trim <> "" Then
                cCTP2.agValue = cCTP2.agValue.PadRight(6, "0"c)
            End If
            m_Modifie = True : ActiverBoutons()
        End If
        ErreurPrec = Erreur
    End Sub

    Private Sub cLIB2_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cLIB2.agSaisieTerminee
        Static ErreurPrec As String = ""
        OutilsEcran.Erreur(Erreur, ErreurPrec, Me.ErrorProvider1, Ctrl)
        If ValeurModifiee Then m_Modifie = True : ActiverBoutons()
        ErreurPrec = Erreur
    End Sub

    Private Sub cCTP3_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cCTP3.agSaisieTerminee
        Static ErreurPrec As String = ""
        OutilsEcran.Erreur(Erreur, ErreurPrec, Me.ErrorProvider1, Ctrl)
        If ValeurModifiee Then
            If cCTP3.agValue.Trim <> "" Then
                cCTP3.agValue = cCTP3.agValue.PadRight(6, "0"c)
            End If
            m_Modifie = True : ActiverBoutons()
        End If
        ErreurPrec = Erreur
    End Sub

    Private Sub cLIB3_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cLIB3.agSaisieTerminee
        Static ErreurPrec As String = ""
        OutilsEcran.Erreur(Erreur, ErreurPrec, Me.ErrorProvider1, Ctrl)
        If ValeurModifiee Then m_Modifie = True : ActiverBoutons()
        ErreurPrec = Erreur
    End Sub

    Private Sub cCTP4_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cCTP4.agSaisieTerminee
        Static ErreurPrec As String = ""
        OutilsEcran.Erreur(Erreur, ErreurPrec, Me.ErrorProvider1, Ctrl)
        If ValeurModifiee Then
            If cCTP4.agValue.Trim <> "" Then
                cCTP4.agValue = cCTP4.agValue.PadRight(6, "0"c)
            End If
            m_Modifie = True : ActiverBoutons()
        End If
        ErreurPrec = Erreur
    End Sub

    Private Sub cLIB4_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cLIB4.agSaisieTerminee
        Static ErreurPrec As String = ""
        OutilsEcran.Erreur(Erreur, ErreurPrec, Me.ErrorProvider1, Ctrl)
        If ValeurModifiee Then m_Modifie = True : ActiverBoutons()
        ErreurPrec = Erreur
    End Sub

    Private Sub cCTP6_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cCTP6.agSaisieTerminee
        Static ErreurPrec As String = ""
        OutilsEcran.Erreur(Erreur, ErreurPrec, Me.ErrorProvider1, Ctrl)
        If ValeurModifiee Then
            If cCTP6.agValue.Trim <> "" Then
                cCTP6.agValue = cCTP6.agValue.PadRight(6, "0"c)
            End If
            m_Modifie = True : ActiverBoutons()
        End If
        ErreurPrec = Erreur
    End Sub

    Private Sub cLIB6_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cLIB6.agSaisieTerminee
        Static ErreurPrec As String = ""
        OutilsEcran.Erreur(Erreur, ErreurPrec, Me.ErrorProvider1, Ctrl)
        If ValeurModifiee Then m_Modifie = True : ActiverBoutons()
        ErreurPrec = Erreur
    End Sub

    Private Sub cCTP7_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cCTP7.agSaisieTerminee
        Static ErreurPrec As String = ""
        OutilsEcran.Erreur(Erreur, ErreurPrec, Me.ErrorProvider1, Ctrl)
        If ValeurModifiee Then
            If cCTP7.agValue.Trim <> "" Then
                cCTP7.agValue = cCTP7.agValue.PadRight(6, "0"c)
            End If
            m_Modifie = True : ActiverBoutons()
        End If
        ErreurPrec = Erreur
    End Sub

    Private Sub cLIB7_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cLIB7.agSaisieTerminee
        Static ErreurPrec As String = ""
        OutilsEcran.Erreur(Erreur, ErreurPrec, Me.ErrorProvider1, Ctrl)
        If ValeurModifiee Then m_Modifie = True : ActiverBoutons()
        ErreurPrec = Erreur
    End Sub

    ''' <summary>
    ''' The same pad-to-six rule applies to each account field, including the _A, _F_A and _F_R
    ''' variants. Each handler has its own Static ErreurPrec, so one field's error state never mixes
    ''' with another's.
    ''' </summary>
    Private Sub cCTP9_A_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cCTP9_A.agSaisieTerminee
        Static ErreurPrec As String = ""
        OutilsEcran.Erreur(Erreur, ErreurPrec, Me.ErrorProvider1, Ctrl)
        If ValeurModifiee Then
            If cCTP9_A.agValue.Trim <> "" Then
                cCTP9_A.agValue = cCTP9_A.agValue.PadRight(6, "0"c)
            End If
            m_Modifie = True : ActiverBoutons()
        End If
        ErreurPrec = Erreur
    End Sub

    Private Sub cLIB9_A_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cLIB9_A.agSaisieTerminee
        Static ErreurPrec As String = ""
        OutilsEcran.Erreur(Erreur, ErreurPrec, Me.ErrorProvider1, Ctrl)
        If ValeurModifiee Then m_Modifie = True : ActiverBoutons()
        ErreurPrec = Erreur
    End Sub

    Private Sub cCTP9_F_A_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cCTP9_F_A.agSaisieTerminee
        Static ErreurPrec As String = ""
        OutilsEcran.Erreur(Erreur, ErreurPrec, Me.ErrorProvider1, Ctrl)
        If ValeurModifiee Then
            If cCTP9_F_A.agValue.Trim <> "" Then
                cCTP9_F_A.agValue = cCTP9_F_A.agValue.PadRight(6, "0"c)
            End If
            m_Modifie = True : ActiverBoutons()
        End If
        ErreurPrec = Erreur
    End Sub

    Private Sub cLIB9_F_A_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cLIB9_F_A.agSaisieTerminee
        Static ErreurPrec As String = ""
        OutilsEcran.Erreur(Erreur, ErreurPrec, Me.ErrorProvider1, Ctrl)
        If ValeurModifiee Then m_Modifie = True : ActiverBoutons()
        ErreurPrec = Erreur
    End Sub

    ''' <summary>
    ''' Padding runs before m_Modifie is set, so the padded code is already in the field when
    ''' ActiverBoutons runs.
    ''' </summary>
    Private Sub cCTP9_F_R_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cCTP9_F_R.agSaisieTerminee
        Static ErreurPrec As String = ""
        OutilsEcran.Erreur(Erreur, ErreurPrec, Me.ErrorProvider1, Ctrl)
        If ValeurModifiee Then
            If cCTP9_F_R.agValue.Trim <> "" Then
                cCTP9_F_R.agValue = cCTP9_F_R.agValue.PadRight(6, "0"c)
            End If
            m_Modifie = True : ActiverBoutons()
        End If
        ErreurPrec = Erreur
    End Sub

    ''' <summary>
    ''' As with the other labels, only the modified flag and the button state react to a change
    ''' here.
    ''' </summary>
    Private Sub cLIB9_F_R_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cLIB9_F_R.agSaisieTerminee
        Static ErreurPrec As String = ""
        OutilsEcran.Erreur(Erreur, ErreurPrec, Me.ErrorProvider1, Ctrl)
        If ValeurModifiee Then m_Modifie = True : ActiverBoutons()
        ErreurPrec = Erreur
    End Sub
#End Region

#Region "Méthode : Réinitialiser tous les paramètres"
    ''' <summary>
    ''' Hands the reset to ReinitialiserParametrage with the fixed key "BALANCE"; this button does
    ''' not touch the form's fields itself.
    ''' </summary>
    Private Sub btnParamDefautBalance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnParamDefautBalance.Click
        ReinitialiserParametrage("BALANCE")
    End Sub
#End Region

End Class
