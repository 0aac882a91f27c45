' Lets the user choose a start and end date and export a computed balance to a tab-separated text
' file, in two variants that differ only in file name, saved folder key, message and the row type
' written ("1" or "2"). Edits to either date report errors, clear the m_balanceOK flag, then call
' VerifierSaisie, which turns both export buttons on or off together. Each export button forces
' validation, asks for a file, recomputes the balance through Balances.EdiBac only when
' m_balanceOK is false, and writes the matching rows of Balances.wfbac. Changing a date or either
' option button resets m_balanceOK, so the next export recomputes.
Imports Valreren.Kernel
Public Class frmExportBalance : Inherits modTooltipAide


    ''' <summary>
    ''' True once a balance has been computed for the current dates and option, so a second export
    ''' (for example BT after BC) reuses it without calling EdiBac again.
    ''' </summary>
    Private m_balanceOK As Boolean = False

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    '--------------------------------------------------------------------------
    '   Appelée quand l'état d'activation de l'aide contextuelle est modifiée
    '--------------------------------------------------------------------------
    Private Sub frmJournalEcrituresParRubrique_agTooltipActivationChange(ByVal Etat As Boolean) Handles Me.agTooltipActivationChange
        Me.CtrlExit1.ToolTip1.Active = Etat
        Me.DateDeb.ToolTip1.Active = Etat
        Me.DateFin.ToolTip1.Active = Etat
        ToolTip1.Active = Etat
    End Sub

    '-----------------------------------------------------------------------
    ' appelé à chaque l'utilisateur presse une touche de pression
    '-----------------------------------------------------------------------
    Private Sub selJournalDetailleEcrituresParComptes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        TraiterKeyDown(sender, e)
    End Sub


    '-----------------------------------------------------------------------
    ' appelé à chaque fois que l'utilisateur presse une touche
    '-----------------------------------------------------------------------
    Private Sub selJournalDetailleEcrituresParComptes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        TraiterKeyPress(sender, e)
    End Sub

    '-----------------------------------------------------------------------
    '   chargement de la page
    '-----------------------------------------------------------------------
    Public Sub frmSelectionJournalEcrituresParComptes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '---- appeler la routine generique de chargement de l'ecran 
        InitialiserModele(ToolTip1, HelpProvider1, False, Nothing, Nothing)

        '---- changer le look de la page
        ChangerLook(Me, True, True, True)

        '---- changer la taille de la page
        ChangerTaille(Me, False, False)

        '---- definir l'action de la touche echappe pour cette feuille
        Me.CancelButton = Me.CtrlExit1.btnExit
        ChangerTitre(Me, "Titre00096", "")

        Me.bro_ecr2.Enabled = True
        Me.bro_ecr3.Enabled = True

        ' bro_ecr2.Checked is the third argument passed to EdiBac, so this sets the default
        ' calculation option.
        Me.bro_ecr2.Checked = True

        ' Both branches start the period on the first day of the ExerciceEC year; only the end
        ' date differs. The string is built in day/month/year order and Date.Parse reads it with
        ' the current culture.
        If Params.iUtilisateur.Numero = 0 Then
            '---- en mode paramétrage on affiche l'exercice du pays de la plate-forme
            Me.DateDeb.agDateValue = Date.Parse("01/01/" & Params.iUtilisateur.ExerciceEC)
            Me.DateFin.agDateValue = Date.Parse("31/12/" & Params.iUtilisateur.ExerciceEC)
        Else
            '---- en mode normal on affiche le jour d'aujourd'hui
            Me.DateDeb.agDateValue = Date.Parse("01/01/" & Params.iUtilisateur.ExerciceEC)
            Me.DateFin.agDateValue = Now()
        End If

        '---- on efface les erreurs
        Me.ErrorProvider1.SetError(Me.DateDeb, "")
        Me.ErrorProvider1.SetError(Me.DateFin, "")

        ' Copies each date control's tooltip onto its inner Saisie control, so the entry box shows
        ' the same text.
        Me.ToolTip1.SetToolTip(Me.DateDeb.Saisie, Me.ToolTip1.GetToolTip(Me.DateDeb))
        Me.ToolTip1.SetToolTip(Me.DateFin.Saisie, Me.ToolTip1.GetToolTip(Me.DateFin))

    End Sub

    Private Sub DateDeb_SaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles DateDeb.agSaisieTerminee
        ' Keeps this handler's previous error message between calls; it is passed to
        ' OutilsEcran.Erreur and then replaced by the new one.
        Static msgPrec As String = ""

        OutilsEcran.Erreur(Erreur, msgPrec, ErrorProvider1, Ctrl)

        If ValeurModifiee Then m_balanceOK = False

        VerifierSaisie()

        msgPrec = Erreur
    End Sub

    Private Sub DateFin_SaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles DateFin.agSaisieTerminee
        Static msgPrec As String = ""

        OutilsEcran.Erreur(Erreur, msgPrec, ErrorProvider1, Ctrl)

        If ValeurModifiee Then
            m_balanceOK = False
            ' When the end date changes, a date-order error left on the start date is cleared, so
            ' that VerifierSaisie checks the order again against the new end date.
            If ErrorProvider1.GetError(DateDeb) = Ressources.LireChaine("ErrDatesDebEtFin", False) Then
                ErrorProvider1.SetError(DateDeb, "")
            End If
        End If

        VerifierSaisie()

        msgPrec = Erreur
    End Sub

    Private Sub VerifierSaisie()
        ' Re-entry guard: any nested call made while this one runs returns at once. The flag is
        ' cleared at the end.
        Static ajour As Boolean = False
        If ajour Then Exit Sub
        ajour = True

        ' For example, a start date in March with an end date in January sets the order error on
        ' DateDeb.
        If DateDeb.agDateValue > DateFin.agDateValue Then
            ' The order error is only set when DateDeb has no error yet, so an existing message on
            ' that control is not overwritten.
            If ErrorProvider1.GetError(DateDeb) = "" Then OutilsEcran.Erreur(Ressources.LireChaine("ErrDatesDebEtFin", False), "", ErrorProvider1, DateDeb)
        End If

        If EnErreur(Me, ErrorProvider1) Then
            Me.cExportBC.Enabled = False
            Me.cExportBT.Enabled = False
        Else
            Me.cExportBC.Enabled = True
            Me.cExportBT.Enabled = True
        End If
        ajour = False
    End Sub

    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick
        Me.Close()
    End Sub

    Private Sub cExportBC_agClick() Handles cExportBC.agClick
        ' Ends any pending entry and revalidates both dates. DoEvents lets the queued events run
        ' before the final check, so the export stops if any control is still in error.
        OutilsEcran.TerminerSaisie(Me)
        Me.DateDeb.agVerifierSaisie(True, True)
        Me.DateFin.agVerifierSaisie(True, True)

        Application.DoEvents()

        VerifierSaisie()
        If EnErreur(Me, Me.ErrorProvider1) Then
            Exit Sub
        End If

        Try
            With Me.SaveFileDialog1
                .FileName = "balancec.txt"
                ' The last folder used is read per workstation and user number. If it is empty,
                ' the user's own folder is used instead.
                .InitialDirectory = Params.LireParametrePoste("CHEMIN_EXPORT_BALANCE_C", Params.iUtilisateur.Numero)
                If .InitialDirectory = "" Then .InitialDirectory = Params.iUtilisateur.DossierUtilisateur
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' The balance is computed only after the user confirms a file, so cancelling
                    ' the dialog does no calculation.
                    If CalculerBalance() Then
                        ExporterBalance(.FileName, "1")

                        ' The folder is saved only after a successful export, so the next dialog
                        ' opens there.
                        Params.SauverParametrePoste("CHEMIN_EXPORT_BALANCE_C", System.IO.Path.GetDirectoryName(.FileName), Params.iUtilisateur.Numero)

                        Kernel.OutilsEcran.MessageInformation("Titre00007", "", "", Ressources.LireChaine("Msg000110", False).Replace("%FILE", .FileName))
                    End If
                End If
            End With

        Catch ex As Exception
            AfficherException(ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence as cExportBC_agClick, but with its own file name and parameter key, row type
    ''' "2" and message.
    ''' </summary>
    Private Sub cExportBT_agClick() Handles cExportBT.agClick
        OutilsEcran.TerminerSaisie(Me)
        Me.DateDeb.agVerifierSaisie(True, True)
        Me.DateFin.agVerifierSaisie(True, True)

        Application.DoEvents()

        VerifierSaisie()
        If EnErreur(Me, Me.ErrorProvider1) Then
            Exit Sub
        End If

        Try
            With Me.SaveFileDialog1
                .FileName = "balancet.txt"
                .InitialDirectory = Params.LireParametrePoste("CHEMIN_EXPORT_BALANCE_T", Params.iUtilisateur.Numero)
                If .InitialDirectory = "" Then .InitialDirectory = Params.iUtilisateur.DossierUtilisateur
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    If CalculerBalance() Then
                        ExporterBalance(.FileName, "2")

                        Params.SauverParametrePoste("CHEMIN_EXPORT_BALANCE_T", System.IO.Path.GetDirectoryName(.FileName), Params.iUtilisateur.Numero)

                        Kernel.OutilsEcran.MessageInformation("Titre00007", "", "", Ressources.LireChaine("Msg000111", False).Replace("%FILE", .FileName))
                    End If
                End If
            End With

        Catch ex As Exception
            AfficherException(ex, "", "")
        End Try
    End Sub

    Private Function CalculerBalance() As Boolean
        If m_balanceOK = False Then
            ' When EdiBac returns False an error message is shown and m_balanceOK stays False, so
            ' the next export tries again.
            If Not Balances.EdiBac(CDate(DateDeb.agDateValue), CDate(DateFin.agDateValue), bro_ecr2.Checked) Then
                Kernel.OutilsEcran.MessageErreur("MsgAttention", "ErrRptNoRecord", "", "", Nothing, Nothing)
                Return False
            End If
            m_balanceOK = True
        End If
        Return True
    End Function

    Private Sub bro_ecr2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles bro_ecr2.CheckedChanged
        ' The option feeds EdiBac, so any change invalidates the cached balance.
        m_balanceOK = False
    End Sub
    Private Sub bro_ecr3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles bro_ecr3.CheckedChanged
        m_balanceOK = False
    End Sub

    Public Sub ExporterBalance(ByVal filename As String, ByVal type As String)
        Dim row As DataRow
        Dim ch As String

        ' Passing False overwrites any existing file. Text is written in the system default
        ' encoding.
        Using sw As New System.IO.StreamWriter(filename, False, System.Text.Encoding.Default)
            For Each row In Balances.wfbac.Rows
                ' Only rows whose typ matches the requested type are written, so one table serves
                ' both exports.
                If row("typ") = type Then
                    ch = """" & row("cpt") & """" & vbTab
                    ch += """" & row("lib") & """" & vbTab
                    ' Each amount is formatted with two decimals before being passed through
                    ' OutilsConv.Virgule2Point.
                    ch += OutilsConv.Virgule2Point(Format(row("ini"), "0.00")) & vbTab
                    ch += OutilsConv.Virgule2Point(Format(row("deb"), "0.00")) & vbTab
                    ch += OutilsConv.Virgule2Point(Format(row("mvt"), "0.00")) & vbTab
                    ' The last column is the sum of the three amounts. For example, ini 100, deb
                    ' 20.5 and mvt -30 give 90.50.
                    ch += OutilsConv.Virgule2Point(Format(row("ini") + row("deb") + row("mvt"), "0.00")) & vbTab

                    ' Each line ends with the tab left after the last column, followed by CRLF.
                    sw.Write(ch & vbCrLf)
                End If
            Next
        End Using
    End Sub

End Class
