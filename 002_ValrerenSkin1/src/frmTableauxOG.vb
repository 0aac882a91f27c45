' Lets the user preview or print the OG24, OG27 and OG31 tables and the closing balance for the
' current exercise, and export them as EDI CSV files. Each report handler rechecks the entry,
' computes its data through a Calculer routine only when its cache flag is False, then opens a
' report window fed by a shared data table. The four m_...OK flags are the state that ties these
' paths together: changing the entry-type option or the year sets them all to False so the next
' request recomputes. The export button uses the same flags and calculations before writing five
' files into the user folder.
Imports System.Windows.Forms
Imports Valreren.Kernel
Imports Valreren.Kernel.Params
Imports Valreren.Report
Imports System.IO


Public Class frmTableauxOG
    Inherits modTooltipAide

    ''' <summary>
    ''' Cache flags: while False, the matching report's data is recomputed before display or export;
    ''' any change of option or year sets all four back to False.
    ''' </summary>
    Private m_tableau24OK As Boolean = False
    Private m_tableau27OK As Boolean = False
    Private m_tableau31OK As Boolean = False
    Private m_balanceOK As Boolean = False

    ''' <summary>
    ''' Applies the global tooltip on/off setting to the tooltip of each child control and of the
    ''' form itself.
    ''' </summary>
    Private Sub frmTableauxOG_agTooltipActivationChange(ByVal Etat As Boolean) Handles Me.agTooltipActivationChange
        CtrlExit1.ToolTip1.Active = Etat
        cpp24.ToolTip1.Active = Etat
        cpp27.ToolTip1.Active = Etat
        cpp31.ToolTip1.Active = Etat
        cppbal.ToolTip1.Active = Etat
        cAnnee.ToolTip1.Active = Etat
        CtrlParam.ToolTip1.Active = Etat
        CtrlExportEDI.ToolTip1.Active = Etat
        ToolTip1.Active = Etat
    End Sub

    ''' <summary>
    ''' Key handling is passed to OutilsEcran; this form adds no keys of its own.
    ''' </summary>
    Private Sub frmTableauxOG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        OutilsEcran.TraiterKeyDown(sender, e)
    End Sub

    Private Sub frmTableauxOG_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        OutilsEcran.TraiterKeyPress(sender, e)
    End Sub

    Public Sub frmTableauxOG_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitialiserModele(ToolTip1, HelpProvider1, False, Nothing, Nothing)
        OutilsEcran.ChangerLook(Me, True, True, True)
        OutilsEcran.ChangerTaille(Me, False, False)
        Me.CancelButton = CtrlExit1.btnExit

        ' With Version() above 70 the balance panel and EDI export are shown; otherwise they are
        ' hidden, the form is shortened to 397 and the bottom buttons are moved up to 317 to fill
        ' the gap.
        If Version() > 70 Then
            Me.pnlbal.Visible = True
            Me.CtrlExportEDI.Visible = True
        Else
            Me.pnlbal.Visible = False
            Me.CtrlExportEDI.Visible = False
            Me.Height = 397
            Me.CtrlParam.Top = 317
            Me.CtrlExportEDI.Top = 317
            Me.CtrlExit1.Top = 317
        End If

        OutilsEcran.Centrer(Me)
        OutilsEcran.ChangerTitre(Me, "Titre00152", "")
        '   BLOQUER EXERCICE DE TRAVAIL ( IMPOSSIBILITE DE NAVIGUER SUR LES EXERCICES ANTERIEURS
        cAnnee.agValue = Params.iUtilisateur.ExerciceEC

        ' Copies the year control's tooltip onto its inner combo box so the list shows the same
        ' text.
        ToolTip1.SetToolTip(cAnnee.cbAnnee, ToolTip1.GetToolTip(cAnnee))

        With cpp24
            .ToolTip1.SetToolTip(.ButtonApercu, Ressources.LireChaine("Tooltip00015", False))
            .ToolTip1.SetToolTip(.ButtonImprimer, Ressources.LireChaine("Tooltip00016", False))
        End With

        With cpp27
            .ToolTip1.SetToolTip(.ButtonApercu, Ressources.LireChaine("Tooltip00015", False))
            .ToolTip1.SetToolTip(.ButtonImprimer, Ressources.LireChaine("Tooltip00016", False))
        End With
        With cpp31
            .ToolTip1.SetToolTip(.ButtonApercu, Ressources.LireChaine("Tooltip00015", False))
            .ToolTip1.SetToolTip(.ButtonImprimer, Ressources.LireChaine("Tooltip00016", False))
        End With
        With cppbal
            .ToolTip1.SetToolTip(.ButtonApercu, Ressources.LireChaine("Tooltip00015", False))
            .ToolTip1.SetToolTip(.ButtonImprimer, Ressources.LireChaine("Tooltip00016", False))
        End With
        ' In archive mode bro_ecr3 is forced and MyPanel3 disabled; if bro_ecr3 was not already
        ' checked, its CheckedChanged handler also resets the cache flags.
        If iUtilisateur.ModeArchive Then
            bro_ecr3.Checked = True
            MyPanel3.Enabled = False
        End If

        ' Runs after the archive settings so the button states take them into account.
        VerifierSaisie()

        CtrlParam.Enabled = Not iUtilisateur.ModeArchive

        TraitementSpecialPourBETA()

        Try
            Dim M_SQL As String

            ' Each time the form opens, cumul is forced to false on the FX and FZ rows of OG24,
            ' whatever value was stored before; a failure is shown but does not stop loading.
            M_SQL = "UPDATE paramOG SET cumul = false WHERE TABLEAU='OG24' and DONNEE='FX'"
            Dim cmd24FX As New OleDb.OleDbCommand(M_SQL, Params.iUtilisateur.Base)
            cmd24FX.ExecuteNonQuery()

            M_SQL = "UPDATE paramOG SET cumul = false WHERE TABLEAU='OG24' and DONNEE='FZ'"
            Dim cmd24FZ As New OleDb.OleDbCommand(M_SQL, Params.iUtilisateur.Base)
            cmd24FZ.ExecuteNonQuery()

        Catch ex As Exception
            AfficherException(ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Sets the preview, print and export buttons: all are active only when the form has no
    ''' validation error and bro_ecr2 or bro_ecr3 is checked. Export stays off in archive mode, and
    ''' bro_ecr2 further disables OG24 and export while OG27, OG31 and the balance stay available.
    ''' </summary>
    Private Sub VerifierSaisie()
        ' Re-entrancy guard: a nested call made while the body runs returns at once instead of
        ' recursing.
        Static sBoucle As Boolean = False
        Dim sOK As Boolean
        If sBoucle Then Exit Sub
        sBoucle = True
        ' And does not short-circuit, so EnErreur is always evaluated; with neither option checked
        ' sOK is False even when there is no error.
        sOK = Not EnErreur(Me, ErrorProvider1) And (bro_ecr2.Checked Or bro_ecr3.Checked)

        cpp24.agPreviewActif = sOK
        cpp24.agPrintActif = sOK
        cpp27.agPreviewActif = sOK
        cpp27.agPrintActif = sOK
        cpp31.agPreviewActif = sOK
        cpp31.agPrintActif = sOK
        cppbal.agPreviewActif = sOK
        cppbal.agPrintActif = sOK

        If iUtilisateur.ModeArchive Then
            CtrlExportEDI.Button1.Enabled = False
        Else
            CtrlExportEDI.Button1.Enabled = sOK
        End If

        ' Example: no error and bro_ecr2 checked gives sOK True, so OG27, OG31 and the balance can
        ' be printed, but this block then turns OG24 and export off.
        If bro_ecr2.Checked Then
            cpp24.agPreviewActif = False
            cpp24.agPrintActif = False
            CtrlExportEDI.Button1.Enabled = False
        End If
        sBoucle = False
    End Sub

    Private Sub cpp24_agPreviewClick() Handles cpp24.agPreviewClick
        TableauOG24(OutilsReport.eModeImpression.Apercu)
    End Sub

    Private Sub cpp24_agPrintClick() Handles cpp24.agPrintClick
        TableauOG24(OutilsReport.eModeImpression.Impression)
    End Sub

    Private Sub cpp27_agPreviewClick() Handles cpp27.agPreviewClick
        TableauOG27(OutilsReport.eModeImpression.Apercu)
    End Sub

    Private Sub cpp27_agPrintClick() Handles cpp27.agPrintClick
        TableauOG27(OutilsReport.eModeImpression.Impression)
    End Sub

    Private Sub cpp31_agPreviewClick() Handles cpp31.agPreviewClick
        TableauOG31(OutilsReport.eModeImpression.Apercu)
    End Sub

    Private Sub cpp31_agPrintClick() Handles cpp31.agPrintClick
        TableauOG31(OutilsReport.eModeImpression.Impression)
    End Sub

    Private Sub cppbal_agPreviewClick() Handles cppbal.agPreviewClick
        BalanceDeCloture(OutilsReport.eModeImpression.Apercu)
    End Sub

    Private Sub cppbal_agPrintClick() Handles cppbal.agPrintClick
        BalanceDeCloture(OutilsReport.eModeImpression.Impression)
    End Sub


    ''' <summary>
    ''' DoEvents processes pending UI messages before the entry is rechecked; any error stops here
    ''' without a report. The data is computed if stale, a saved OG24.xml may replace it, and the
    ''' OG24 report only opens after frmTableauOG24Affichage returns OK, taking its Total_DAR.
    ''' </summary>
    Private Sub TableauOG24(ByVal mode As Kernel.OutilsReport.eModeImpression)
        Application.DoEvents()
        VerifierSaisie()
        If EnErreur(Me, ErrorProvider1) Then Exit Sub

        Try
            If Not m_tableau24OK Then CalculerTableauOG24(cAnnee.agDateValue, bro_ecr2.Checked)
            ' Called even when the cache is valid, so the saved-file question is asked on every
            ' preview or print.
            ChargerSauvegardeOG24(False)

            Dim frm As New frmTableauOG24Affichage()
            If (frm.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                Dim fenetreEtat As New frmTableauOG24(mode, Me, cAnnee.agDateValue, bro_ecr2.Checked, DonneesTableauOG24, frm.Total_DAR)
                ' NoRecord True means the report window is disposed without being shown.
                If Not fenetreEtat.NoRecord Then
                    fenetreEtat.ShowDialog()
                End If
                fenetreEtat.Dispose()
            End If
            frm.Dispose()
        Catch ex As Exception
            AfficherException(ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Looks for OG24.xml in the user folder. An answer of No, or NePasDemander True, loads the
    ''' saved rows into DonneesTableauOG24 in place of the computed ones and clears m_tableau24OK so
    ''' the next request recomputes; Yes deletes the file and keeps the computed data. Read or
    ''' delete errors are ignored.
    ''' </summary>
    Private Sub ChargerSauvegardeOG24(ByVal NePasDemander As Boolean)
        Try
            Dim M_NomFichier As String

            M_NomFichier = Params.iUtilisateur.DossierUtilisateur
            OutilsConv.AjouterAntislash(M_NomFichier)
            M_NomFichier = M_NomFichier & "OG24.xml"

            If File.Exists(M_NomFichier) Then
                Dim reponse As MsgBoxResult
                If NePasDemander Then
                    reponse = MsgBoxResult.No
                Else
                    reponse = Confirmer("", "Titre00152", "", "Msg000129", MsgBoxStyle.YesNo Or MsgBoxStyle.Question)
                End If

                If reponse = MsgBoxResult.No Then
                    Try
                        DonneesTableauOG24.Clear()
                        ' ReadXml on a DataTable matches elements by table name, so the name is
                        ' set to OG24 before reading.
                        DonneesTableauOG24.TableName = "OG24"
                        DonneesTableauOG24.ReadXml(M_NomFichier)
                        m_tableau24OK = False
                    Catch ex As Exception

                    End Try
                Else
                    File.Delete(M_NomFichier)
                End If
            End If
        Catch ex As Exception
            ' Pas de fichier existant
        End Try
    End Sub


    ''' <summary>
    ''' Same flow as OG24 but with no saved file and no confirmation dialog before the report.
    ''' </summary>
    Private Sub TableauOG27(ByVal mode As Kernel.OutilsReport.eModeImpression)
        Application.DoEvents()
        VerifierSaisie()
        If EnErreur(Me, ErrorProvider1) Then Exit Sub

        Try
            If Not m_tableau27OK Then CalculerTableauOG27(cAnnee.agDateValue, bro_ecr2.Checked)
            Dim fenetreEtat As New frmTableauOG27(mode, Me, cAnnee.agDateValue, bro_ecr2.Checked, DonneesTableauOG27)
            If Not fenetreEtat.NoRecord Then fenetreEtat.ShowDialog()
            fenetreEtat.Dispose()
        Catch ex As Exception
            AfficherException(ex, "", "")
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as OG27, using the OG31 data and report.
    ''' </summary>
    Private Sub TableauOG31(ByVal mode As Kernel.OutilsReport.eModeImpression)
        Application.DoEvents()
        VerifierSaisie()
        If EnErreur(Me, ErrorProvider1) Then Exit Sub

        Try
            If Not m_tableau31OK Then CalculerTableauOG31(cAnnee.agDateValue, bro_ecr2.Checked)

            Dim fenetreEtat As New frmTableauOG31(mode, Me, cAnnee.agDateValue, bro_ecr2.Checked, DonneesTableauOG31)
            If Not fenetreEtat.NoRecord Then fenetreEtat.ShowDialog()
            fenetreEtat.Dispose()
        Catch ex As Exception
            AfficherException(ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the closing balance, then may offer a second detail report built from
    ''' EcrituresBalanceDeCloture.
    ''' </summary>
    Private Sub BalanceDeCloture(ByVal mode As Kernel.OutilsReport.eModeImpression)
        Dim SansDetail As DataTable
        Application.DoEvents()
        VerifierSaisie()
        If EnErreur(Me, ErrorProvider1) Then Exit Sub
        Try
            If Not m_balanceOK Then
                Me.Cursor = Cursors.WaitCursor
                CalculerBalanceDeCloture(cAnnee.agDateValue, bro_ecr2.Checked)
                Me.Cursor = Cursors.Default
            End If

            Dim fenetreEtat As New frmBalanceDeCloture(mode, Me, cAnnee.agDateValue, bro_ecr2.Checked, DonneesBalanceDeCloture)
            If Not fenetreEtat.NoRecord Then
                fenetreEtat.ShowDialog()

                ' Keeps rows whose COMPTETRESORERIE is '5' or '9' or whose COMPTE equals
                ' DefExploitantApport or DefExploitantRetrait; ToTable copies them to a new table
                ' and the filter is then cleared so the shared table's view shows all rows again.
                EcrituresBalanceDeCloture.DefaultView.RowFilter = "COMPTETRESORERIE = '5' or COMPTETRESORERIE = '9' or COMPTE = '" + Params.iCompta.DefExploitantApport + "' or COMPTE = '" + Params.iCompta.DefExploitantRetrait + "'"
                SansDetail = EcrituresBalanceDeCloture.DefaultView.ToTable
                EcrituresBalanceDeCloture.DefaultView.RowFilter = ""

                ' The detail report is offered only when at least one row matched and the user
                ' answers Yes.
                If SansDetail.Rows.Count > 0 Then
                    If OutilsEcran.Confirmer("", "MsgAttention", "", "Msg000133", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then

                        Dim fenetreEtat2 As New frmBalanceDeClotureDetail(mode, Me, cAnnee.agDateValue, bro_ecr2.Checked, SansDetail)
                        If Not fenetreEtat2.NoRecord Then fenetreEtat2.ShowDialog()
                        fenetreEtat2.Dispose()
                    End If
                End If
            End If
            fenetreEtat.Dispose()
        Catch ex As Exception
            AfficherException(ex, "", "")
        End Try


    End Sub

    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick
        Me.Close()
    End Sub

    ''' <summary>
    ''' Switching entry type invalidates all four cached reports and re-evaluates the buttons.
    ''' </summary>
    Private Sub bro_ecr2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bro_ecr2.CheckedChanged
        m_tableau24OK = False
        m_tableau27OK = False
        m_tableau31OK = False
        m_balanceOK = False
        VerifierSaisie()
    End Sub

    ''' <summary>
    ''' Same reset as bro_ecr2, since either option changes which entries are counted.
    ''' </summary>
    Private Sub bro_ecr3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bro_ecr3.CheckedChanged
        m_tableau24OK = False
        m_tableau27OK = False
        m_tableau31OK = False
        m_balanceOK = False
        VerifierSaisie()
    End Sub

    ''' <summary>
    ''' Only a changed year invalidates the caches; button state is not re-evaluated here.
    ''' </summary>
    Private Sub cAnnee_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cAnnee.agSaisieTerminee
        If ValeurModifiee Then
            m_tableau24OK = False
            m_tableau27OK = False
            m_tableau31OK = False
            m_balanceOK = False
        End If
    End Sub

    ''' <summary>
    ''' Hides this form while the parameter form is open under the same MDI parent; ParamClosed
    ''' shows it again when that form closes. The cache flags are left as they were.
    ''' </summary>
    Private Sub CtrlParam_agClick() Handles CtrlParam.agClick
        Dim frmTOGParam As New frmTableauxOGParametrage()
        AddHandler frmTOGParam.FormClosed, AddressOf ParamClosed
        frmTOGParam.MdiParent = Me.MdiParent
        Me.Visible = False
        frmTOGParam.Show()
    End Sub

    Private Sub ParamClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs)
        Me.Visible = True
    End Sub


    Private Sub TraitementSpecialPourBETA()
        Try ' Traitement spécial pour le jour de la mise à jour
            Dim value As DataRow = LireLigne("select * from PARAMOG where PlanComptable = '1982' and Tableau = 'OG31' and Donnee = 'AL' and CPTinclus = 'TODO'", Params.iUtilisateur.Base, Nothing)
            If Not value Is Nothing Then
                Dim wForm As Form = OuvrirFenetreAttente(Kernel.Ressources.LireChaine("Msg000128", False), "")
                ReinitialiserParametrage("OG24")
                ReinitialiserParametrage("OG27")
                ReinitialiserParametrage("OG31")
                FermerFenetreAttente(wForm)
            End If
        Catch ex As Exception
            ' Cela veut dire que le traitement a déjà été lancé, donc rien à faire.
        End Try
    End Sub

    ''' <summary>
    ''' Prepares every data set the EDI export needs, recomputing stale ones, then writes five CSV
    ''' files whose names end with the selected year.
    ''' </summary>
    Private Sub CtrlExportEDI_agClick() Handles CtrlExportEDI.agClick
        Dim NomFichierCumuls As String, NomFichierDetails As String, NomFichierOG33 As String, NomFichierOG32 As String, NomFichierOG34 As String
        Dim DossierEnvoiEDI As String
        Me.Cursor = Cursors.WaitCursor
        Try

            If Not m_balanceOK Then
                Me.Cursor = Cursors.WaitCursor
                CalculerBalanceDeCloture(cAnnee.agDateValue, bro_ecr2.Checked)
                Me.Cursor = Cursors.Default
            End If

            If Not m_tableau24OK Then
                CalculerTableauOG24(cAnnee.agDateValue, bro_ecr2.Checked)
                ' The saved OG24.xml, if any, is loaded without asking; a row lacking CODE1, CODE2
                ' or CODE3 shows an error and stops the export before any file is written.
                ChargerSauvegardeOG24(True)
                Try
                    For Each row24 As DataRow In DonneesTableauOG24.Rows
                        If row24("CODE1").ToString() = "" Or row24("CODE2").ToString() = "" Or row24("CODE3").ToString() = "" Then
                            MessageErreur("MsgErreur", "Err00098", "", "", Nothing, Nothing)
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If
                    Next
                Catch ex As Exception

                End Try
            End If

            If Not m_tableau27OK Then CalculerTableauOG27(cAnnee.agDateValue, bro_ecr2.Checked)
            If Not m_tableau31OK Then CalculerTableauOG31(cAnnee.agDateValue, bro_ecr2.Checked)

            DossierEnvoiEDI = Params.iUtilisateur.DossierUtilisateur
            ' Adds a trailing backslash when missing so every name becomes
            ' folder\EDI-TDFC_..._year.csv.
            If Strings.Right(DossierEnvoiEDI, 1) <> "\" Then DossierEnvoiEDI = DossierEnvoiEDI & "\"
            NomFichierDetails = DossierEnvoiEDI & "EDI-TDFC_BalanceDeClotureDetail_" & cAnnee.agValue & ".csv"
            NomFichierCumuls = DossierEnvoiEDI & "EDI-TDFC_BalanceDeClotureCumuls_" & cAnnee.agValue & ".csv"
            NomFichierOG33 = DossierEnvoiEDI & "EDI-TDFC_OGBNC03_" & cAnnee.agValue & ".csv"
            NomFichierOG32 = DossierEnvoiEDI & "EDI-TDFC_OGBNC02_" & cAnnee.agValue & ".csv"
            NomFichierOG34 = DossierEnvoiEDI & "EDI-TDFC_OGBNC04_" & cAnnee.agValue & ".csv"

            ' The cursor is restored and the success message shown only after ExporterDonneesEDI
            ' returns; an exception goes to the handler below instead.
            ExporterDonneesEDI(NomFichierDetails, NomFichierCumuls, NomFichierOG33, NomFichierOG32, NomFichierOG34)

            Me.Cursor = Cursors.Default
            MessageInformation("Titre00007", "Msg000136", "", "")

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            AfficherException(ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Empty Load handlers for child controls; they add no behaviour.
    ''' </summary>
    Private Sub CtrlExportEDI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CtrlExportEDI.Load

    End Sub

    Private Sub cpp24_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpp24.Load

    End Sub

    Private Sub cpp27_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpp27.Load

    End Sub

    Private Sub cpp31_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpp31.Load

    End Sub

    Private Sub CtrlParam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CtrlParam.Load

    End Sub
End Class
