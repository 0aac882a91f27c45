' Saves this form's account settings into the PARAMOG table when the save button is clicked. The
' handler first validates every input field and checks the form's ErrorProvider. Only if no error
' is found does it write the OG24 accounts, call ExclureComptesParametrables for a list of OG24
' codes, rewrite the OG31 AZ and BC slots and, past a version test, the balance settings. It then
' closes the form. Every single write goes through ModifierParametreOG, which updates or inserts
' one PARAMOG row. Each field's agSaisieTerminee handler shows or clears that field's error and,
' on a change, flags the form as modified and refreshes the buttons.
Imports System.Runtime.InteropServices
Imports Valreren.Kernel

Partial Public Class frmTableauxOGParametrage
    Inherits modTooltipAide

#Region "Boutons"
    ''' <summary>
    ''' The save sequence keeps a fixed order: validate every field, let pending messages run, test
    ''' the error state, then write. Fields are listed one by one, so a field added to the form
    ''' needs its own agVerifierSaisie call here and its own write further down.
    ''' </summary>
    Private Sub CtrlDeuxBoutons1_agBouton1Click() Handles CtrlDeuxBoutons1.agBouton1Click
        c24DX.agVerifierSaisie(True, True)
        c24EA.agVerifierSaisie(True, True)
        c24ED.agVerifierSaisie(True, True)
        c24EG.agVerifierSaisie(True, True)
        c24EN.agVerifierSaisie(True, True)
        c24ER.agVerifierSaisie(True, True)
        c24EU.agVerifierSaisie(True, True)
        c24FA.agVerifierSaisie(True, True)
        c24FD1.agVerifierSaisie(True, True)
        c24FD2.agVerifierSaisie(True, True)
        c24FD3.agVerifierSaisie(True, True)
        c24FK.agVerifierSaisie(True, True)
        c24FR.agVerifierSaisie(True, True)

        ' The AZ and BC fields are checked like the others, even though an empty one is simply
        ' skipped when the slots are written below.
        cAZ1.agVerifierSaisie(True, True)
        cAZ2.agVerifierSaisie(True, True)
        cAZ3.agVerifierSaisie(True, True)
        cAZ4.agVerifierSaisie(True, True)

        cBC1.agVerifierSaisie(True, True)
        cBC2.agVerifierSaisie(True, True)
        cBC3.agVerifierSaisie(True, True)
        cBC4.agVerifierSaisie(True, True)

        ' The same Protection.Version test guards ModifierParametresBalance further down, so the
        ' counterpart and label fields are checked only when they will also be saved. Otherwise
        ' EffacerErreursBalance is called before the error test instead.
        If Protection.Version > 70 Then
            cCTP0.agVerifierSaisie(True, True)
            cLIB0.agVerifierSaisie(True, True)
            cCTP1.agVerifierSaisie(True, True)
            cLIB1.agVerifierSaisie(True, True)
            cCTP2.agVerifierSaisie(True, True)
            cLIB2.agVerifierSaisie(True, True)
            cCTP3.agVerifierSaisie(True, True)
            cLIB3.agVerifierSaisie(True, True)
            cCTP4.agVerifierSaisie(True, True)
            cLIB4.agVerifierSaisie(True, True)
            cCTP6.agVerifierSaisie(True, True)
            cLIB6.agVerifierSaisie(True, True)
            cCTP7.agVerifierSaisie(True, True)
            cLIB7.agVerifierSaisie(True, True)
            cCTP9_A.agVerifierSaisie(True, True)
            cLIB9_A.agVerifierSaisie(True, True)
            cCTP9_F_A.agVerifierSaisie(True, True)
            cLIB9_F_A.agVerifierSaisie(True, True)
            cCTP9_F_R.agVerifierSaisie(True, True)
            cLIB9_F_R.agVerifierSaisie(True, True)
        Else
            ' le 20/10/2011 le 12/02/2014
            EffacerErreursBalance()
        End If
        ' Application.DoEvents processes the queued window messages before EnErreur reads the
        ' error state of ErrorProvider1.
        Application.DoEvents()
        ' Nothing is written unless EnErreur returns False. On any error the form stays open and
        ' only the message at the end is shown.
        If Not EnErreur(Me, Me.ErrorProvider1) Then

            ' Joins up to three accounts with commas, adding a comma before FD2 or FD3 only when
            ' that field is filled and an account comes before it. For example, "411", "" and
            ' "412" give "411,412", and "", "411" and "412" give "411,412".
            Dim sFD As String = ""
            sFD += c24FD1.agValue
            sFD += IIf(c24FD2.agValue <> "" AndAlso sFD <> "", ",", "") & c24FD2.agValue
            sFD += IIf(c24FD3.agValue <> "" AndAlso sFD <> "", ",", "") & c24FD3.agValue

            ' Each single account field is written twice under OG24. The first code gets an empty
            ' Part, and the second gets the same account with Part taken from RecupererPart. For
            ' example, c24DX fills both DX and DZ.
            ModifierParametreOG("OG24", "DX", c24DX.agValue, "")
            ModifierParametreOG("OG24", "DZ", c24DX.agValue, RecupererPart(c24DX.agValue))

            ModifierParametreOG("OG24", "EA", c24EA.agValue, "")
            ModifierParametreOG("OG24", "EC", c24EA.agValue, RecupererPart(c24EA.agValue))

            ModifierParametreOG("OG24", "ED", c24ED.agValue, "")
            ModifierParametreOG("OG24", "EF", c24ED.agValue, RecupererPart(c24ED.agValue))

            ModifierParametreOG("OG24", "EG", c24EG.agValue, "")
            ModifierParametreOG("OG24", "EJ", c24EG.agValue, RecupererPart(c24EG.agValue))

            ModifierParametreOG("OG24", "EN", c24EN.agValue, "")
            ModifierParametreOG("OG24", "EQ", c24EN.agValue, RecupererPart(c24EN.agValue))

            ModifierParametreOG("OG24", "ER", c24ER.agValue, "")
            ModifierParametreOG("OG24", "ET", c24ER.agValue, RecupererPart(c24ER.agValue))

            ModifierParametreOG("OG24", "EU", c24EU.agValue, "")
            ModifierParametreOG("OG24", "EW", c24EU.agValue, RecupererPart(c24EU.agValue))

            ModifierParametreOG("OG24", "FA", c24FA.agValue, "")
            ModifierParametreOG("OG24", "FC", c24FA.agValue, RecupererPart(c24FA.agValue))

            ' The joined FD list follows the same two-code pattern, but FF gets the fixed Part
            ' "PRIV" instead of a RecupererPart result.
            ModifierParametreOG("OG24", "FD", sFD, "")
            ModifierParametreOG("OG24", "FF", sFD, "PRIV")

            ModifierParametreOG("OG24", "FK", c24FK.agValue, "")
            ModifierParametreOG("OG24", "FM", c24FK.agValue, RecupererPart(c24FK.agValue))

            ModifierParametreOG("OG24", "FR", c24FR.agValue, "")
            ModifierParametreOG("OG24", "FT", c24FR.agValue, RecupererPart(c24FR.agValue))

            ' Réinitialisation des Exclusions
            ExclureComptesParametrables("OG24", "DA") ' collectivites 07/05/08
            ' These OG24 codes are all different from the codes written above. The calls run only
            ' after every OG24 write of this form.
            ExclureComptesParametrables("OG24", "DC")
            ExclureComptesParametrables("OG24", "DD")
            ExclureComptesParametrables("OG24", "DF")
            ExclureComptesParametrables("OG24", "DG") ' Bailleurs
            ExclureComptesParametrables("OG24", "DJ")
            ExclureComptesParametrables("OG24", "DK") ' Banque
            ExclureComptesParametrables("OG24", "DM")
            ExclureComptesParametrables("OG24", "DN")
            ExclureComptesParametrables("OG24", "DQ")
            ExclureComptesParametrables("OG24", "DR") ' Caisse
            ExclureComptesParametrables("OG24", "DT")
            ExclureComptesParametrables("OG24", "DU") ' Innov
            ExclureComptesParametrables("OG24", "DW")
            ExclureComptesParametrables("OG24", "EK") ' indemnites
            ExclureComptesParametrables("OG24", "EM")
            ExclureComptesParametrables("OG24", "EX") ' produits
            ExclureComptesParametrables("OG24", "EZ")
            ExclureComptesParametrables("OG24", "FG") ' tva
            ExclureComptesParametrables("OG24", "FJ")
            ExclureComptesParametrables("OG24", "FN")
            ExclureComptesParametrables("OG24", "FQ") ' reprise quote part
            ExclureComptesParametrables("OG24", "FX") ' 30/12/06
            ExclureComptesParametrables("OG24", "FZ")


            ' The four AZ slots are packed: all four are blanked first, then each filled field
            ' takes the next free slot. For example, AZ fields "", "455", "", "456" give AZ1 =
            ' "455" and AZ2 = "456", with AZ3 and AZ4 left empty. Without the blanking, slots past
            ' the new count would keep the accounts saved last time.
            Dim IndicePart As Integer = 0
            ' These blanking calls pass no counterpart arguments, so the default "#" leaves
            ' CTPinclus and CTPexclus as already stored in a blanked slot.
            ModifierParametreOG("OG31", "AZ1", "", "")
            ModifierParametreOG("OG31", "AZ2", "", "")
            ModifierParametreOG("OG31", "AZ3", "", "")
            ModifierParametreOG("OG31", "AZ4", "", "")
            If cAZ1.agValue <> "" Then
                IndicePart += 1
                ' Both counterpart columns are always given here, so neither keeps an old value.
                ' When agTypeCompte is "REC", CTPinclus becomes "9" and CTPexclus is emptied. Any
                ' other type empties CTPinclus and sets CTPexclus to "5,9".
                ModifierParametreOG("OG31", "AZ" & IndicePart, cAZ1.agValue, "", _
                                    IIf(cAZ1.agTypeCompte = "REC", "9", ""), _
                                    IIf(cAZ1.agTypeCompte = "REC", "", "5,9"))
            End If
            If cAZ2.agValue <> "" Then
                IndicePart += 1
                ModifierParametreOG("OG31", "AZ" & IndicePart, cAZ2.agValue, "", _
                                    IIf(cAZ2.agTypeCompte = "REC", "9", ""), _
                                    IIf(cAZ2.agTypeCompte = "REC", "", "5,9"))
            End If
            If cAZ3.agValue <> "" Then
                IndicePart += 1
                ModifierParametreOG("OG31", "AZ" & IndicePart, cAZ3.agValue, "", _
                                    IIf(cAZ3.agTypeCompte = "REC", "9", ""), _
                                    IIf(cAZ3.agTypeCompte = "REC", "", "5,9"))
            End If
            If cAZ4.agValue <> "" Then
                IndicePart += 1
                ModifierParametreOG("OG31", "AZ" & IndicePart, cAZ4.agValue, "", _
                                    IIf(cAZ4.agTypeCompte = "REC", "9", ""), _
                                    IIf(cAZ4.agTypeCompte = "REC", "", "5,9"))
            End If

            ' The counter is reset so the BC slots are packed from BC1 in the same way as the AZ
            ' slots. No counterpart arguments are passed for BC, so their CTPinclus and CTPexclus
            ' columns are never touched by this form.
            IndicePart = 0
            ModifierParametreOG("OG31", "BC1", "", "")
            ModifierParametreOG("OG31", "BC2", "", "")
            ModifierParametreOG("OG31", "BC3", "", "")
            ModifierParametreOG("OG31", "BC4", "", "")
            If cBC1.agValue <> "" Then
                IndicePart += 1
                ModifierParametreOG("OG31", "BC" & IndicePart, cBC1.agValue, "")
            End If
            If cBC2.agValue <> "" Then
                IndicePart += 1
                ModifierParametreOG("OG31", "BC" & IndicePart, cBC2.agValue, "")
            End If
            If cBC3.agValue <> "" Then
                IndicePart += 1
                ModifierParametreOG("OG31", "BC" & IndicePart, cBC3.agValue, "")
            End If
            If cBC4.agValue <> "" Then
                IndicePart += 1
                ModifierParametreOG("OG31", "BC" & IndicePart, cBC4.agValue, "")
            End If


            ' le 28/11/07
            If Protection.Version > 70 Then
                ' The balance settings are saved only when the same version test used for their
                ' validation passes.
                ModifierParametresBalance()
            End If

            ' A failed database write is reported inside ModifierParametreOG and does not stop the
            ' rest of the writes, so the form closes even if one of them failed.
            Me.Close()
        Else
            ' Reached when EnErreur finds an error. No PARAMOG row has been written at this point.
            MessageErreur("Titre00041", "Err00004", "", "", Nothing, Nothing)
        End If
    End Sub

#End Region

#Region "Table PARAM"
    ''' <summary>
    ''' Writes one PARAMOG row for the given Tableau and Donnee, for the current chart of accounts.
    ''' For CTPinclus and CTPexclus, the default "#" means "leave the column as it is". Any other
    ''' value, including an empty string, is passed through VideDonneDBnull and written.
    ''' </summary>
    Private Sub ModifierParametreOG(ByVal Tableau As String, ByVal Param As String, ByVal Valeur As String, _
                                    ByVal Part As String, Optional ByVal CTPinclus As String = "#", _
                                    Optional ByVal CTPexclus As String = "#")
        Dim da As New OleDb.OleDbDataAdapter( _
              "select * from PARAMOG where " & _
             "(PlanComptable = ? or PlanComptable = '*') and Tableau = ? and Donnee = ? order by PlanComptable desc", _
              Params.iUtilisateur.Base)
        ' OleDb ignores the parameter names and binds by position, so these three AddWithValue
        ' calls must stay in the same order as the three "?" marks in the query. Appending ""
        ' turns a Nothing value into an empty string.
        da.SelectCommand.Parameters.AddWithValue("@PlanComptable", Params.iCompta.PlanComptableAlpha & "")
        da.SelectCommand.Parameters.AddWithValue("@Tableau", Tableau & "")
        da.SelectCommand.Parameters.AddWithValue("@Donnee", Param & "")
        ' The command builder generates the UPDATE and INSERT commands that da.Update uses, based
        ' on the select statement.
        Dim cb As New OleDb.OleDbCommandBuilder(da)
        Dim dt As New DataTable
        da.Fill(dt)
        ' The first matching row is updated in place: the current plan's own row, which sorts
        ' before a row shared by every plan (PlanComptable = '*'), or else that shared row, since
        ' the computation adds up both kinds of rows.
        If dt.Rows.Count > 0 Then 'la ligne existe
            ' CPTinclus and Part are always overwritten, even when the new value is empty.
            dt.Rows(0)("CPTinclus") = VideDonneDBnull(Valeur)
            dt.Rows(0)("Part") = VideDonneDBnull(Part)
            If CTPinclus <> "#" Then
                dt.Rows(0)("CTPinclus") = VideDonneDBnull(CTPinclus)
            End If
            If CTPexclus <> "#" Then
                dt.Rows(0)("CTPexclus") = VideDonneDBnull(CTPexclus)
            End If
        Else
            'la ligne n'existe pas
            Dim drChamp As DataRow = dt.NewRow
            drChamp("PlanComptable") = Params.iCompta.PlanComptableAlpha
            drChamp("Tableau") = Tableau
            drChamp("Donnee") = Param
            drChamp("Cumul") = True
            drChamp("CPTinclus") = VideDonneDBnull(Valeur)
            drChamp("Part") = VideDonneDBnull(Part)
            If CTPinclus <> "#" Then
                drChamp("CTPinclus") = VideDonneDBnull(CTPinclus)
            End If
            If CTPexclus <> "#" Then
                drChamp("CTPexclus") = VideDonneDBnull(CTPexclus)
            End If
            dt.Rows.Add(drChamp)
        End If
        ' da.Update sends either the single modified row or the single new row. Any exception is
        ' shown through AfficherException and not rethrown, so the caller goes on with its next
        ' write.
        Try
            da.Update(dt)
        Catch ex As Exception
            AfficherException(ex, "", "")
        End Try

    End Sub

    ''' <summary>
    ''' LastErreur is a Static local, so it keeps this field's previous error between calls on this
    ''' form. OutilsEcran.Erreur receives both the new error and the previous one. LastErreur is
    ''' updated only after that call, so the next call sees this one. A changed value sets m_Modifie
    ''' and refreshes the buttons through ActiverBoutons.
    ''' </summary>
    Private Sub c24DX_SaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, _
                                    ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles c24DX.agSaisieTerminee
        Static LastErreur As String = ""
        OutilsEcran.Erreur(Erreur, LastErreur, ErrorProvider1, Ctrl)
        If ValeurModifiee Then
            m_Modifie = True
            ActiverBoutons()
        End If
        LastErreur = Erreur
    End Sub

    ''' <summary>
    ''' Same pattern as the c24DX handler, with its own Static LastErreur, so errors of different
    ''' fields are tracked separately.
    ''' </summary>
    Private Sub c24EA_SaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, _
                                    ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles c24EA.agSaisieTerminee
        Static LastErreur As String = ""
        OutilsEcran.Erreur(Erreur, LastErreur, ErrorProvider1, Ctrl)
        If ValeurModifiee Then
            m_Modifie = True
            ActiverBoutons()
        End If
        LastErreur = Erreur
    End Sub

    Private Sub c24ED_SaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, _
                                    ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles c24ED.agSaisieTerminee
        Static LastErreur As String = ""
        OutilsEcran.Erreur(Erreur, LastErreur, ErrorProvider1, Ctrl)
        If ValeurModifiee Then
            m_Modifie = True
            ActiverBoutons()
        End If
        LastErreur = Erreur
    End Sub

    Private Sub c24EG_SaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, _
                                    ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles c24EG.agSaisieTerminee
        Static LastErreur As String = ""
        OutilsEcran.Erreur(Erreur, LastErreur, ErrorProvider1, Ctrl)
        If ValeurModifiee Then
            m_Modifie = True
            ActiverBoutons()
        End If
        LastErreur = Erreur
    End Sub

    Private Sub c24EN_SaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, _
                                    ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles c24EN.agSaisieTerminee
        Static LastErreur As String = ""
        OutilsEcran.Erreur(Erreur, LastErreur, ErrorProvider1, Ctrl)
        If ValeurModifiee Then
            m_Modifie = True
            ActiverBoutons()
        End If
        LastErreur = Erreur
    End Sub

    Private Sub c24ER_SaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, _
                                    ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles c24ER.agSaisieTerminee
        Static LastErreur As String = ""
        OutilsEcran.Erreur(Erreur, LastErreur, ErrorProvider1, Ctrl)
        If ValeurModifiee Then
            m_Modifie = True
            ActiverBoutons()
        End If
        LastErreur = Erreur
    End Sub

    Private Sub c24EU_SaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, _
                                    ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles c24EU.agSaisieTerminee
        Static LastErreur As String = ""
        OutilsEcran.Erreur(Erreur, LastErreur, ErrorProvider1, Ctrl)
        If ValeurModifiee Then
            m_Modifie = True
            ActiverBoutons()
        End If
        LastErreur = Erreur
    End Sub

    Private Sub c24FA_SaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, _
                                    ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles c24FA.agSaisieTerminee
        Static LastErreur As String = ""
        OutilsEcran.Erreur(Erreur, LastErreur, ErrorProvider1, Ctrl)
        If ValeurModifiee Then
            m_Modifie = True
            ActiverBoutons()
        End If
        LastErreur = Erreur
    End Sub

    ''' <summary>
    ''' Each of the three FD fields has its own handler and its own LastErreur, even though the
    ''' three values are joined into one FD list when saving.
    ''' </summary>
    Private Sub c24FD1_SaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, _
                                    ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles c24FD1.agSaisieTerminee
        Static LastErreur As String = ""
        OutilsEcran.Erreur(Erreur, LastErreur, ErrorProvider1, Ctrl)
        If ValeurModifiee Then
            m_Modifie = True
            ActiverBoutons()
        End If
        LastErreur = Erreur
    End Sub

    Private Sub c24FD2_SaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, _
                                    ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles c24FD2.agSaisieTerminee
        Static LastErreur As String = ""
        OutilsEcran.Erreur(Erreur, LastErreur, ErrorProvider1, Ctrl)
        If ValeurModifiee Then
            m_Modifie = True
            ActiverBoutons()
        End If
        LastErreur = Erreur
    End Sub

    Private Sub c24FD3_SaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, _
                                    ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles c24FD3.agSaisieTerminee
        Static LastErreur As String = ""
        OutilsEcran.Erreur(Erreur, LastErreur, ErrorProvider1, Ctrl)
        If ValeurModifiee Then
            m_Modifie = True
            ActiverBoutons()
        End If
        LastErreur = Erreur
    End Sub

    Private Sub c24FK_SaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, _
                                    ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles c24FK.agSaisieTerminee
        Static LastErreur As String = ""
        OutilsEcran.Erreur(Erreur, LastErreur, ErrorProvider1, Ctrl)
        If ValeurModifiee Then
            m_Modifie = True
            ActiverBoutons()
        End If
        LastErreur = Erreur
    End Sub

    ''' <summary>
    ''' Last field handler, with the same pattern. A new account field needs a handler like this one
    ''' so that its error display and the modified flag behave like the others.
    ''' </summary>
    Private Sub c24FR_SaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, _
                                    ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles c24FR.agSaisieTerminee
        Static LastErreur As String = ""
        OutilsEcran.Erreur(Erreur, LastErreur, ErrorProvider1, Ctrl)
        If ValeurModifiee Then
            m_Modifie = True
            ActiverBoutons()
        End If
        LastErreur = Erreur
    End Sub

#End Region

End Class
