' Lets the user reset stored parameter tables to their defaults and reloads the on-screen account
' fields from what is stored. Each reset button goes through ReinitialiserParametrage, which asks
' for confirmation and performs the reset. BALANCE is reset by a direct delete; any other table
' goes through TableauxOG.ReinitialiserParametrage. AfficherParametres then refills that table's
' fields: it blanks them, reads PARAMOG rows for the current chart plan or the wildcard '*', and
' copies each row's CPTinclus into the control matching its Donnee code, with error display
' suspended meanwhile. The input-completed handlers share the form-level m_Modifie flag, which
' ActiverBoutons mirrors onto the first button of CtrlDeuxBoutons1.
Option Strict Off
Option Explicit On

Imports Valreren.Kernel


Partial Public Class frmTableauxOGParametrage
    Inherits modTooltipAide

#Region "Variables et constantes globales au formulaire"
#End Region

#Region "Evènements"


    ''' <summary>
    ''' Shows this form again and re-reads the OG24, OG27 and OG31 parameters so the fields match
    ''' what is stored; the BALANCE fields are not reloaded by this handler.
    ''' </summary>
    Private Sub AdvancedParamClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        Visible = True
        AfficherParametres("OG24")
        AfficherParametres("OG27")
        AfficherParametres("OG31")
    End Sub

    ''' <summary>
    ''' Each reset button passes only its table code, which is also substituted for %T% in the
    ''' confirmation and success messages.
    ''' </summary>
    Private Sub btnParamDefautOG24_Click(sender As System.Object, e As System.EventArgs) Handles btnParamDefautOG24.Click
        ReinitialiserParametrage("OG24")
    End Sub

    Private Sub btnParamDefautOG27_Click(sender As System.Object, e As System.EventArgs) Handles btnParamDefautOG27.Click
        ReinitialiserParametrage("OG27")
    End Sub

    Private Sub btnParamDefautOG31_Click(sender As System.Object, e As System.EventArgs) Handles btnParamDefautOG31.Click
        ReinitialiserParametrage("OG31")
    End Sub
    ''' <summary>
    ''' Resets one table after a Yes/No confirmation; answering No leaves both storage and screen
    ''' untouched. For any code other than BALANCE, the screen is refreshed and the success message
    ''' shown only when TableauxOG.ReinitialiserParametrage returns True, so a False result ends
    ''' silently.
    ''' </summary>
    Private Sub ReinitialiserParametrage(ByVal Tableau As String)
        Dim ReponseOui As Boolean
        Dim sMsg As String
        If Tableau = "BALANCE" Then
            sMsg = Ressources.LireChaine("Msg000134", False)
            ReponseOui = (OutilsEcran.Confirmer("", "Titre00154", sMsg, "", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes)
            If ReponseOui Then

                Try
                    ' If this delete fails, the error is shown and the reload, display and
                    ' success message below do not run.
                    Dim MoCMD As New OleDb.OleDbCommand("delete from AGFSYS6 where CLE = 'BAL'", Params.iUtilisateur.Base)
                    MoCMD.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try

                ' ChargementParametrageBalance runs before AfficherParametres, which copies
                ' ParamBalanceCloture into the fields. EffacerErreursBalance runs only after the
                ' fields are refilled.
                Call ChargementParametrageBalance()
                AfficherParametres(Tableau)
                EffacerErreursBalance()
                sMsg = Ressources.LireChaine("Msg000135", False)
                OutilsEcran.MessageInformation("Titre00154", "", "", sMsg)
            End If

        Else
            sMsg = Ressources.LireChaine("Msg000125", False)
            ' The %T% placeholder becomes the table code, e.g. "OG27", so one message text serves
            ' every table.
            sMsg = sMsg.Replace("%T%", Tableau)
            ReponseOui = (OutilsEcran.Confirmer("", "Titre00154", sMsg, "", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes)
            If ReponseOui Then
                If TableauxOG.ReinitialiserParametrage(Tableau) Then
                    AfficherParametres(Tableau)
                    sMsg = Ressources.LireChaine("Msg000126", False)
                    sMsg = sMsg.Replace("%T%", Tableau)
                    OutilsEcran.MessageInformation("Titre00154", "", "", sMsg)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Refills the fields of one table. The current AfficherErreurs setting is kept in i and
    ''' switched off while values are assigned and checked, then put back at the end. An unknown
    ''' table code matches no Case and only toggles the flag off and back.
    ''' </summary>
    Private Sub AfficherParametres(ByVal Tableau As String)

        Dim i As Boolean = Params.iEcran.AfficherErreurs
        Params.iEcran.AfficherErreurs = False
        Select Case Tableau
            Case "OG24"
                ' Fields are blanked first so that a code with no PARAMOG row ends up empty
                ' instead of keeping the value from a previous display or reset.
                c24DX.agValue = ""
                c24EA.agValue = ""
                c24ED.agValue = ""
                c24EG.agValue = ""
                c24EN.agValue = ""
                c24ER.agValue = ""
                c24EU.agValue = ""
                c24FA.agValue = ""
                c24FD1.agValue = ""
                c24FD2.agValue = ""
                c24FD3.agValue = ""
                c24FK.agValue = ""
                c24FR.agValue = ""

                Dim dtParam As DataTable
                ' Returns rows for the current plan and rows marked '*'; single quotes in the plan
                ' are doubled to keep the SQL literal intact. If a plan row and a '*' row share a
                ' Donnee, whichever is enumerated later overwrites the field.
                dtParam = OutilsBD.LireTable("select * from PARAMOG where (PlanComptable = '" & Replace(Params.iCompta.PlanComptableAlpha, "'", "''") & "' or PlanComptable = '*') and Tableau = '" & "OG24" & "'", Params.iUtilisateur.Base, Nothing)

                For Each drParam As DataRow In dtParam.Rows

                    ' Donnee selects the target control; rows whose Donnee matches no Case are
                    ' ignored.
                    Select Case OutilsConv.DBnullDonneVide(drParam.Item("Donnee"))
                        Case "DX"
                            c24DX.agValue = OutilsConv.DBnullDonneVide(drParam.Item("CPTinclus"))
                            ' agVerifierSaisie runs right after each assignment so the loaded
                            ' value goes through the control's own check while error display is
                            ' off.
                            c24DX.agVerifierSaisie(True, True)

                        Case "EA"
                            c24EA.agValue = OutilsConv.DBnullDonneVide(drParam.Item("CPTinclus"))
                            c24EA.agVerifierSaisie(True, True)

                        Case "ED"
                            c24ED.agValue = OutilsConv.DBnullDonneVide(drParam.Item("CPTinclus"))
                            c24ED.agVerifierSaisie(True, True)

                        Case "EG"
                            c24EG.agValue = OutilsConv.DBnullDonneVide(drParam.Item("CPTinclus"))
                            c24EG.agVerifierSaisie(True, True)

                        Case "EN"
                            c24EN.agValue = OutilsConv.DBnullDonneVide(drParam.Item("CPTinclus"))
                            c24EN.agVerifierSaisie(True, True)

                        Case "ER"
                            c24ER.agValue = OutilsConv.DBnullDonneVide(drParam.Item("CPTinclus"))
                            c24ER.agVerifierSaisie(True, True)

                        Case "EU"
                            c24EU.agValue = OutilsConv.DBnullDonneVide(drParam.Item("CPTinclus"))
                            c24EU.agVerifierSaisie(True, True)

                        Case "FA"
                            c24FA.agValue = OutilsConv.DBnullDonneVide(drParam.Item("CPTinclus"))
                            c24FA.agVerifierSaisie(True, True)

                        Case "FD"
                            ' CPTinclus here holds several comma-separated accounts spread over
                            ' three fields, e.g. "601,602" splits to UBound 1, filling FD1 with
                            ' "601" and FD2 with "602" while FD3 stays blank from the clearing
                            ' above. Items past the third are not displayed.
                            Dim tCompteFD As String() = Split(OutilsConv.DBnullDonneVide(drParam.Item("CPTinclus")), ",")
                            If UBound(tCompteFD) >= 0 Then
                                c24FD1.agValue = tCompteFD(0)
                                c24FD1.agVerifierSaisie(True, True)
                            End If
                            If UBound(tCompteFD) >= 1 Then
                                c24FD2.agValue = tCompteFD(1)
                                c24FD2.agVerifierSaisie(True, True)
                            End If
                            If UBound(tCompteFD) >= 2 Then
                                c24FD3.agValue = tCompteFD(2)
                                c24FD3.agVerifierSaisie(True, True)
                            End If

                        Case "FK"
                            c24FK.agValue = OutilsConv.DBnullDonneVide(drParam.Item("CPTinclus"))
                            c24FK.agVerifierSaisie(True, True)

                        Case "FR"
                            c24FR.agValue = OutilsConv.DBnullDonneVide(drParam.Item("CPTinclus"))
                            c24FR.agVerifierSaisie(True, True)

                    End Select
                Next

                ' Runs only after every OG24 row has been applied, so it sees the values just
                ' loaded rather than the blanks.
                Call StockerComptesParametrables()
            ' OG27 has no fields on this form, so a reset or refresh of it changes nothing on
            ' screen.
            Case "OG27"
                ' rien à afficher
            Case "OG31"
                ' Same clear-then-fill pattern as OG24, with one field per Donnee code and no
                ' comma splitting.
                cAZ1.agValue = ""
                cAZ2.agValue = ""
                cAZ3.agValue = ""
                cAZ4.agValue = ""
                cBC1.agValue = ""
                cBC2.agValue = ""
                cBC3.agValue = ""
                cBC4.agValue = ""
                Dim dtParam As DataTable
                dtParam = OutilsBD.LireTable("select * from PARAMOG where (PlanComptable = '" & Replace(Params.iCompta.PlanComptableAlpha, "'", "''") & "' or PlanComptable = '*') and Tableau = '" & "OG31" & "'", Params.iUtilisateur.Base, Nothing)

                For Each drParam As DataRow In dtParam.Rows

                    Select Case OutilsConv.DBnullDonneVide(drParam.Item("Donnee"))
                        Case "AZ1"
                            cAZ1.agValue = OutilsConv.DBnullDonneVide(drParam.Item("CPTinclus"))
                            cAZ1.agVerifierSaisie(True, True)

                        Case "AZ2"
                            cAZ2.agValue = OutilsConv.DBnullDonneVide(drParam.Item("CPTinclus"))
                            cAZ2.agVerifierSaisie(True, True)

                        Case "AZ3"
                            cAZ3.agValue = OutilsConv.DBnullDonneVide(drParam.Item("CPTinclus"))
                            cAZ3.agVerifierSaisie(True, True)

                        Case "AZ4"
                            cAZ4.agValue = OutilsConv.DBnullDonneVide(drParam.Item("CPTinclus"))
                            cAZ4.agVerifierSaisie(True, True)

                        Case "BC1"
                            cBC1.agValue = OutilsConv.DBnullDonneVide(drParam.Item("CPTinclus"))
                            cBC1.agVerifierSaisie(True, True)

                        Case "BC2"
                            cBC2.agValue = OutilsConv.DBnullDonneVide(drParam.Item("CPTinclus"))
                            cBC2.agVerifierSaisie(True, True)

                        Case "BC3"
                            cBC3.agValue = OutilsConv.DBnullDonneVide(drParam.Item("CPTinclus"))
                            cBC3.agVerifierSaisie(True, True)

                        Case "BC4"
                            cBC4.agValue = OutilsConv.DBnullDonneVide(drParam.Item("CPTinclus"))
                            cBC4.agVerifierSaisie(True, True)
                    End Select
                Next
            ' Unlike the other tables, BALANCE is read from ParamBalanceCloture in memory rather
            ' than from PARAMOG, and the values are assigned without calling agVerifierSaisie.
            Case "BALANCE"
                cCTP0.agValue = ParamBalanceCloture.Code0
                cLIB0.agValue = ParamBalanceCloture.Lib0

                cCTP1.agValue = ParamBalanceCloture.Code1
                cLIB1.agValue = ParamBalanceCloture.Lib1

                cCTP2.agValue = ParamBalanceCloture.Code2
                cLIB2.agValue = ParamBalanceCloture.Lib2

                cCTP3.agValue = ParamBalanceCloture.Code3
                cLIB3.agValue = ParamBalanceCloture.Lib3

                cCTP4.agValue = ParamBalanceCloture.Code4
                cLIB4.agValue = ParamBalanceCloture.Lib4

                cCTP6.agValue = ParamBalanceCloture.Code6
                cLIB6.agValue = ParamBalanceCloture.Lib6

                cCTP7.agValue = ParamBalanceCloture.Code7
                cLIB7.agValue = ParamBalanceCloture.Lib7

                ' Code 9 is split into three code/label pairs, while codes 5 and 8 have no fields
                ' here.
                cCTP9_A.agValue = ParamBalanceCloture.Code9_Amortissement
                cLIB9_A.agValue = ParamBalanceCloture.Lib9_Amortissement

                cCTP9_F_A.agValue = ParamBalanceCloture.Code9_ForfaitEtOD_Apport
                cLIB9_F_A.agValue = ParamBalanceCloture.Lib9_ForfaitEtOD_Apport

                cCTP9_F_R.agValue = ParamBalanceCloture.Code9_ForfaitEtOD_Retrait
                cLIB9_F_R.agValue = ParamBalanceCloture.Lib9_ForfaitEtOD_Retrait

        End Select


        ' Restores the setting saved at entry, so callers see error display exactly as it was
        ' before the refresh.
        Params.iEcran.AfficherErreurs = i

    End Sub

    ''' <summary>
    ''' The second button closes the form; the first button's enabled state is driven by
    ''' ActiverBoutons.
    ''' </summary>
    Private Sub CtrlDeuxBoutons1_agBouton2Click() Handles CtrlDeuxBoutons1.agBouton2Click
        Me.Close()

    End Sub
    Private Sub ActiverBoutons()

        ' The first button is enabled exactly when m_Modifie is True. Within this file it is only
        ' ever set to True, by the handlers below.
        CtrlDeuxBoutons1.agBouton1Actif = m_Modifie

    End Sub

#End Region

#Region "Contrôles des saisies"
    ''' <summary>
    ''' Shared pattern for the eight OG31 fields. The previous error is passed with the new one to
    ''' OutilsEcran.Erreur together with ErrorProvider1, and a changed value marks the form modified
    ''' and enables the first button.
    ''' </summary>
    Private Sub cAZ1_SaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cAZ1.agSaisieTerminee
        ' Static gives each handler its own remembered error for its control across calls; it
        ' starts empty on the first call.
        Static ErreurPrec As String = ""
        OutilsEcran.Erreur(Erreur, ErreurPrec, ErrorProvider1, Ctrl)
        If ValeurModifiee Then
            m_Modifie = True
            ActiverBoutons()
        End If
        ' Saved after the display call so the next call for this control compares against the
        ' error just shown.
        ErreurPrec = Erreur
    End Sub
    Private Sub cAZ2_SaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cAZ2.agSaisieTerminee
        Static ErreurPrec As String = ""
        OutilsEcran.Erreur(Erreur, ErreurPrec, ErrorProvider1, Ctrl)
        If ValeurModifiee Then
            m_Modifie = True
            ActiverBoutons()
        End If
        ErreurPrec = Erreur
    End Sub
    Private Sub cAZ3_SaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cAZ3.agSaisieTerminee
        Static ErreurPrec As String = ""
        OutilsEcran.Erreur(Erreur, ErreurPrec, ErrorProvider1, Ctrl)
        If ValeurModifiee Then
            m_Modifie = True
            ActiverBoutons()
        End If
        ErreurPrec = Erreur
    End Sub
    Private Sub cAZ4_SaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cAZ4.agSaisieTerminee
        Static ErreurPrec As String = ""
        OutilsEcran.Erreur(Erreur, ErreurPrec, ErrorProvider1, Ctrl)
        If ValeurModifiee Then
            m_Modifie = True
            ActiverBoutons()
        End If
        ErreurPrec = Erreur
    End Sub
    Private Sub cBC1_SaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cBC1.agSaisieTerminee
        Static ErreurPrec As String = ""
        OutilsEcran.Erreur(Erreur, ErreurPrec, ErrorProvider1, Ctrl)
        If ValeurModifiee Then
            m_Modifie = True
            ActiverBoutons()
        End If
        ErreurPrec = Erreur
    End Sub
    Private Sub cBC2_SaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cBC2.agSaisieTerminee
        Static ErreurPrec As String = ""
        OutilsEcran.Erreur(Erreur, ErreurPrec, ErrorProvider1, Ctrl)
        If ValeurModifiee Then
            m_Modifie = True
            ActiverBoutons()
        End If
        ErreurPrec = Erreur
    End Sub
    Private Sub cBC3_SaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cBC3.agSaisieTerminee
        Static ErreurPrec As String = ""
        OutilsEcran.Erreur(Erreur, ErreurPrec, ErrorProvider1, Ctrl)
        If ValeurModifiee Then
            m_Modifie = True
            ActiverBoutons()
        End If
        ErreurPrec = Erreur
    End Sub
    Private Sub cBC4_SaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cBC4.agSaisieTerminee
        Static ErreurPrec As String = ""
        OutilsEcran.Erreur(Erreur, ErreurPrec, ErrorProvider1, Ctrl)
        If ValeurModifiee Then
            m_Modifie = True
            ActiverBoutons()
        End If
        ErreurPrec = Erreur
    End Sub
#End Region
End Class
