' Lets the user choose, for each of four categories (DEP, REC, CHEQ, CB), a cut-off date, then
' moves matching rows from AGFBRO into AGFECR. Each checkbox enables and clears its date field.
' ActiverBoutons re-evaluates the Continue button whenever a checkbox or date changes. On
' Continue, the inputs are verified and the user confirms. ValiderBrouillard then runs once per
' checked category, or twice for REC. Each run uses its own OleDb transaction on
' iUtilisateur.Base, so a failure in one category leaves categories already committed in place.
Imports Valreren.Kernel
Imports Valreren.Kernel.OutilsEcran
Imports Valreren.Kernel.Ressources
Imports Valreren.Kernel.Outils
Imports Valreren.Kernel.OutilsCompta


Public Class frmValidationEcritures
    Inherits modTooltipAide

    Public Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Keeps every tooltip in step with the help toggle, including those owned inside the composite
    ''' controls.
    ''' </summary>
    Private Sub frmValidationEcritures_agTooltipActivationChange(ByVal Etat As Boolean) Handles Me.agTooltipActivationChange
        ctrlQuitter.ToolTip1.Active = Etat
        ctrlContinuer.ToolTip1.Active = Etat
        cDEP.ToolTip1.Active = Etat
        cREC.ToolTip1.Active = Etat
        cCHEQ.ToolTip1.Active = Etat
        cCB.ToolTip1.Active = Etat
        ToolTip1.Active = Etat
    End Sub

    Private Sub frmValidationEcritures_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        TraiterKeyDown(sender, e)
    End Sub


    Private Sub frmValidationEcritures_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        TraiterKeyPress(sender, e)
    End Sub


    ''' <summary>
    ''' Each composite control's tooltip is copied onto its inner Button1 or Saisie, so hovering the
    ''' inner part shows the same text. Setting CancelButton to the inner button makes Esc trigger
    ''' ctrlQuitter's click.
    ''' </summary>
    Private Sub frmValidationEcritures_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitialiserModele(ToolTip1, HelpProvider1, False, Nothing, Nothing)
        OutilsEcran.ChangerLook(Me, True, True, True)
        OutilsEcran.ChangerTaille(Me, False, False)
        Me.CancelButton = ctrlQuitter.Button1
        OutilsEcran.ChangerTitre(Me, "Titre00077", "")
        Me.ToolTip1.SetToolTip(ctrlQuitter.Button1, Me.ToolTip1.GetToolTip(ctrlQuitter))
        Me.ToolTip1.SetToolTip(ctrlContinuer.Button1, Me.ToolTip1.GetToolTip(ctrlContinuer))
        Me.ToolTip1.SetToolTip(cDEP.Saisie, Me.ToolTip1.GetToolTip(cDEP))
        Me.ToolTip1.SetToolTip(cREC.Saisie, Me.ToolTip1.GetToolTip(cREC))
        Me.ToolTip1.SetToolTip(cCHEQ.Saisie, Me.ToolTip1.GetToolTip(cCHEQ))
        Me.ToolTip1.SetToolTip(cCB.Saisie, Me.ToolTip1.GetToolTip(cCB))
        ' Runs after the tooltip setup so the form opens with no error marks and with Continue
        ' disabled until a category is checked.
        Me.EffacerErreurs()
        Me.ActiverBoutons()
    End Sub

    Private Sub ctrlAnnuler_agClick() Handles ctrlQuitter.agClick
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only clears the error marks on the four date fields; the checkboxes never carry errors.
    ''' </summary>
    Private Sub EffacerErreurs()
        Me.ErrorProvider1.SetError(Me.cDEP, "")
        Me.ErrorProvider1.SetError(Me.cREC, "")
        Me.ErrorProvider1.SetError(Me.cCHEQ, "")
        Me.ErrorProvider1.SetError(Me.cCB, "")
    End Sub

    ''' <summary>
    ''' The Static message is per handler and survives between calls, so OutilsEcran.Erreur receives
    ''' both the previous and the new error for this field. Buttons are re-evaluated only when there
    ''' is an error or the value actually changed.
    ''' </summary>
    Private Sub cDEP_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cDEP.agSaisieTerminee
        Static MessagePrecedent As String = ""
        OutilsEcran.Erreur(Erreur, MessagePrecedent, Me.ErrorProvider1, Ctrl)
        If Erreur <> "" Or ValeurModifiee Then Me.ActiverBoutons()
        MessagePrecedent = Erreur
    End Sub

    Private Sub cREC_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cREC.agSaisieTerminee
        Static MessagePrecedent As String = ""
        OutilsEcran.Erreur(Erreur, MessagePrecedent, Me.ErrorProvider1, Ctrl)
        If Erreur <> "" Or ValeurModifiee Then Me.ActiverBoutons()
        MessagePrecedent = Erreur
    End Sub

    Private Sub cCHEQ_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cCHEQ.agSaisieTerminee
        Static MessagePrecedent As String = ""
        OutilsEcran.Erreur(Erreur, MessagePrecedent, Me.ErrorProvider1, Ctrl)
        If Erreur <> "" Or ValeurModifiee Then Me.ActiverBoutons()
        MessagePrecedent = Erreur
    End Sub

    Private Sub cCB_agSaisieTerminee(ByVal Ctrl As System.Windows.Forms.Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) Handles cCB.agSaisieTerminee
        Static MessagePrecedent As String = ""
        OutilsEcran.Erreur(Erreur, MessagePrecedent, Me.ErrorProvider1, Ctrl)
        If Erreur <> "" Or ValeurModifiee Then Me.ActiverBoutons()
        MessagePrecedent = Erreur
    End Sub

    ''' <summary>
    ''' Unchecking disables the field, drops the mandatory flag and empties it. Checking enables it
    ''' empty and mandatory. In both cases any old error is cleared. When checked, the date is
    ''' blank, so ActiverBoutons disables Continue until a date is entered.
    ''' </summary>
    Private Sub cbDEP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDEP.CheckedChanged
        Me.cDEP.Enabled = Me.cbDEP.Checked
        Me.cDEP.agObligatoire = Me.cbDEP.Checked
        Me.ErrorProvider1.SetError(Me.cDEP, "")
        Me.cDEP.agTextValue = ""
        Me.ActiverBoutons()
        If Me.cbDEP.Checked Then Me.ActiveControl = Me.cDEP.Saisie
    End Sub

    Private Sub cbREC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbREC.CheckedChanged
        Me.cREC.Enabled = Me.cbREC.Checked
        Me.cREC.agObligatoire = Me.cbREC.Checked
        Me.ErrorProvider1.SetError(Me.cREC, "")
        Me.cREC.agTextValue = ""
        Me.ActiverBoutons()
        If Me.cbREC.Checked Then Me.ActiveControl = Me.cREC.Saisie
    End Sub

    Private Sub cbCHEQ_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCHEQ.CheckedChanged
        Me.cCHEQ.Enabled = Me.cbCHEQ.Checked
        Me.cCHEQ.agObligatoire = Me.cbCHEQ.Checked
        Me.ErrorProvider1.SetError(Me.cCHEQ, "")
        Me.cCHEQ.agTextValue = ""
        Me.ActiverBoutons()
        If Me.cbCHEQ.Checked Then Me.ActiveControl = Me.cCHEQ.Saisie
    End Sub

    Private Sub cbCB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCB.CheckedChanged
        Me.cCB.Enabled = Me.cbCB.Checked
        Me.cCB.agObligatoire = Me.cbCB.Checked
        Me.ErrorProvider1.SetError(Me.cCB, "")
        Me.cCB.agTextValue = ""
        Me.ActiverBoutons()
        If Me.cbCB.Checked Then Me.ActiveControl = Me.cCB.Saisie
    End Sub

    ''' <summary>
    ''' Continue needs at least one checked category, and every checked one must have a non-null
    ''' date. Example: DEP checked with a date and REC checked but empty leaves Continue disabled.
    ''' Unchecking REC re-enables it.
    ''' </summary>
    Private Sub ActiverBoutons()
        If Not Me.cbDEP.Checked And Not Me.cbREC.Checked And Not cbCHEQ.Checked And Not cbCB.Checked Then
            Me.ctrlContinuer.Enabled = False
        Else
            Me.ctrlContinuer.Enabled = True
            If Me.cbDEP.Checked And IsDBNull(Me.cDEP.agDateValue) Then Me.ctrlContinuer.Enabled = False
            If Me.cbREC.Checked And IsDBNull(Me.cREC.agDateValue) Then Me.ctrlContinuer.Enabled = False
            If Me.cbCHEQ.Checked And IsDBNull(Me.cCHEQ.agDateValue) Then Me.ctrlContinuer.Enabled = False
            If Me.cbCB.Checked And IsDBNull(Me.cCB.agDateValue) Then Me.ctrlContinuer.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Pending input is committed and each date field is re-verified before the error check.
    ''' DoEvents lets queued messages run in between. An error aborts without closing the form.
    ''' Answering No still closes it.
    ''' </summary>
    Private Sub ctrlValider_agClick() Handles ctrlContinuer.agClick
        OutilsEcran.TerminerSaisie(Me)
        System.Windows.Forms.Application.DoEvents()
        Me.cDEP.agVerifierSaisie(True, True)
        Me.cREC.agVerifierSaisie(True, True)
        Me.cCHEQ.agVerifierSaisie(True, True)
        Me.cCB.agVerifierSaisie(True, True)
        System.Windows.Forms.Application.DoEvents()

        If OutilsEcran.EnErreur(Me, Me.ErrorProvider1) Then
            OutilsEcran.MessageErreur("Titre00041", "Err00004", "", "", Nothing, Nothing)
            Exit Sub
        End If
        If OutilsEcran.Confirmer(Me.Text, "", "", "Msg000057", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            Dim frmAttenteInstance As frmAttendre = OutilsEcran.OuvrirFenetreAttente(Ressources.LireChaine("Lib00069", False), "")
            Dim msg As String = ""
            ' DEP takes every TYP 'D' row dated on or before its date.
            If cbDEP.Checked Then ValiderBrouillard(" where TYP = 'D' and DAT <= " + OutilsConv.Date2DateSQL(CType(cDEP.agDateValue, Date)), Ressources.LireChaine("Lib00072", False))
            ' REC runs two passes, TYP 'R' and TYP 'A' rows with no TIE. Both passes leave out CTP
            ' '7' rows and CTP '6' rows with positive MTE. Those rows are left for the CHEQ and CB
            ' passes. Example: a TYP 'R', CTP '6' row with MTE 50 is skipped here and moved by
            ' CHEQ if its DAT is within the CHEQ date.
            If cbREC.Checked Then
                ValiderBrouillard(" where TYP = 'R' and DAT <= " + OutilsConv.Date2DateSQL(CType(cREC.agDateValue, Date)) + " and ((CTP <> '6' and CTP <> '7') or (CTP = '6' and MTE <= 0))", Ressources.LireChaine("Lib00073", False))
                ValiderBrouillard(" where TYP = 'A' and DAT <= " + OutilsConv.Date2DateSQL(CType(cREC.agDateValue, Date)) + " and (TIE = '' or TIE is null) and ((CTP <> '6' and CTP <> '7') or (CTP = '6' and MTE <= 0))", Ressources.LireChaine("Lib00074", False))
            End If
            ' CHEQ takes positive-MTE CTP '6' rows and CB takes CTP '7' rows. Both exclude TYP
            ' 'D', which DEP handles.
            If cbCHEQ.Checked Then ValiderBrouillard(" where CTP = '6' and DAT <= " + OutilsConv.Date2DateSQL(CType(cCHEQ.agDateValue, Date)) + " and TYP <> 'D' and MTE > 0", Ressources.LireChaine("Lib00075", False))
            If cbCB.Checked Then ValiderBrouillard(" where CTP = '7' and DAT <= " + OutilsConv.Date2DateSQL(CType(cCB.agDateValue, Date)) + " and TYP <> 'D'", Ressources.LireChaine("Lib00076", False))
            OutilsEcran.FermerFenetreAttente(frmAttenteInstance)
        End If
        Me.Close()
    End Sub


    ''' <summary>
    ''' RequeteSelection is a WHERE clause appended to both the select and the delete, so the rows
    ''' deleted are the same set that was copied. Message prefixes each row's date in the status
    ''' area.
    ''' </summary>
    Private Sub ValiderBrouillard(ByVal RequeteSelection As String, ByVal Message As String)
        Dim Transaction As OleDb.OleDbTransaction = iUtilisateur.Base.BeginTransaction()
        Try
            Dim AdaptaterBrouillardBrouillard As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter("select * from AGFBRO" + RequeteSelection, iUtilisateur.Base)
            AdaptaterBrouillardBrouillard.SelectCommand.Transaction = Transaction
            Dim BuilderBrouillard As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(AdaptaterBrouillardBrouillard)
            Dim TableBrouillard As DataTable = New DataTable
            AdaptaterBrouillardBrouillard.Fill(TableBrouillard)
            ' Selecting on ID = 0 loads AGFECR's column layout so NewRow produces rows shaped for
            ' that table; the command builder generates the INSERTs used by Update.
            Dim AdaptaterFichierEcritures As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter("select * from AGFECR where ID = 0", iUtilisateur.Base)
            AdaptaterFichierEcritures.SelectCommand.Transaction = Transaction
            Dim BuilderFichierEcritures As OleDb.OleDbCommandBuilder = New OleDb.OleDbCommandBuilder(AdaptaterFichierEcritures)
            Dim TableEcritures As DataTable = New DataTable
            AdaptaterFichierEcritures.Fill(TableEcritures)
            Dim Ligne As DataRow
            Dim Nouvelligne As DataRow
            ' Each source row is mapped by OutilsCompta.TransfererEcriture into a new AGFECR row.
            ' The status area shows the current row's DAT during the loop.
            For Each Ligne In TableBrouillard.Rows
                OutilsEcran.DefinirZoneMessage("", Message & Ligne("DAT"))
                Nouvelligne = TableEcritures.NewRow
                OutilsCompta.TransfererEcriture(Ligne, Nouvelligne)
                TableEcritures.Rows.Add(Nouvelligne)
            Next Ligne
            ' The delete runs before the inserts are sent. Both sit in the same transaction, so
            ' nothing is removed unless the commit below is reached.
            Dim Commande As OleDb.OleDbCommand = New OleDb.OleDbCommand("delete from AGFBRO " + RequeteSelection, iUtilisateur.Base, Transaction)
            Commande.ExecuteNonQuery()

            With TableEcritures
                AdaptaterFichierEcritures.Update(TableEcritures)
            End With
        Catch ex As Exception
            Outils.AfficherException(ex, "", "")
            Transaction.Rollback()
            OutilsEcran.DefinirZoneMessage("", "")
            Exit Sub
        End Try
        ' Committing makes the delete and the inserts permanent together; the status area is then
        ' cleared for the next category.
        Transaction.Commit()
        OutilsEcran.DefinirZoneMessage("", "")
    End Sub


    Private Sub ctrlContinuer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctrlContinuer.Load

    End Sub
End Class
