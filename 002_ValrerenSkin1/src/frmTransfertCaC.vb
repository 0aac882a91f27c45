Imports Valreren.Kernel
Imports Valreren.Kernel.OutilsEcran

''' <summary>
''' Transferts d'un compte de nomenclature à un autre, en opérations diverses : chaque transfert
''' enregistre au brouillard le retrait du compte de départ et l'apport au compte d'arrivée
''' (OutilsSaisie.EnregistrerTransfert). L'écran reste ouvert pour le suivant.
''' </summary>
Public Class frmTransfertCaC
    Inherits modTooltipAide

    ''' <summary>
    ''' Set whenever a field reports a changed value and cleared by Nouveau. The exit button reads
    ''' it, so it asks for confirmation only when something was typed since the last save or reset.
    ''' </summary>
    Private m_saisieEC As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' These fields are checked by SaisieRefusee before saving. They are the same six controls
    ''' whose agSaisieTerminee events feed the shared handler below.
    ''' </summary>
    Private Function Zones() As Control()
        Return New Control() {cDAT, cLIB, cREF, cMTE, cDEP, cARR}
    End Function

    Private Sub frmTransfertCaC_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        InitialiserModele(ToolTip1, HelpProvider1, False, Nothing, Nothing)
        ChangerLook(Me, True, True, True)
        ChangerTaille(Me, False, False)
        CancelButton = CtrlExit1.btnExit
        ChangerTitre(Me)
        ' The date is set only at load, not in Nouveau, so each new transfer keeps the date used
        ' for the previous one.
        cDAT.agDateValue = OutilsSaisie.DateParDefaut("D")
        Nouveau()
    End Sub

    ''' <summary>
    ''' Empties every field except the date, removes the error marks, clears the change flag and
    ''' returns focus to the date. Saving, cancelling and loading all go through it.
    ''' </summary>
    Private Sub Nouveau()
        cLIB.agValue = ""
        cREF.agValue = ""
        cMTE.agValue = 0
        cDEP.agValue = ""
        cARR.agValue = ""
        ErrorProvider1.Clear()
        m_saisieEC = False
        ActiveControl = cDAT
    End Sub

    Private Sub Zone_agSaisieTerminee(ByVal Ctrl As Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) _
        Handles cDAT.agSaisieTerminee, cLIB.agSaisieTerminee, cREF.agSaisieTerminee, cMTE.agSaisieTerminee, cDEP.agSaisieTerminee, cARR.agSaisieTerminee
        OutilsEcran.Erreur(Erreur, ErrorProvider1.GetError(Ctrl), ErrorProvider1, Ctrl)
        If ValeurModifiee Then m_saisieEC = True
    End Sub

    Private Sub CtrlEnregistrerAnnuler1_agEnregistrerclick() Handles CtrlEnregistrerAnnuler1.agEnregistrerclick
        If OutilsSaisie.SaisieRefusee(Me, ErrorProvider1, Zones()) Then Exit Sub
        ' Checked only after the field checks pass. A transfer from an account to itself is
        ' refused, and the error is pinned on the arrival field.
        If cDEP.agValue = cARR.agValue Then
            MessageErreur("MsgAttention", "Err00083", "", "", ErrorProvider1, cARR)
            Exit Sub
        End If
        ' EnregistrerTransfert returns an array. The screen is reset only when its first element
        ' is non-zero; otherwise the entry stays on screen as typed.
        If OutilsSaisie.EnregistrerTransfert(cDAT.agDateValue, cLIB.agValue, cREF.agValue, cMTE.agValue, cDEP.agValue, cARR.agValue)(0) <> 0 Then Nouveau()
    End Sub

    Private Sub CtrlEnregistrerAnnuler1_agAnnulerclick() Handles CtrlEnregistrerAnnuler1.agAnnulerclick
        Nouveau()
    End Sub

    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick
        ' With no change since the last reset the form closes at once. Otherwise any answer other
        ' than Yes keeps it open.
        If m_saisieEC AndAlso Confirmer("", "Titre00005", "", "Msg000001", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        Close()
    End Sub

    ''' <summary>
    ''' Key handling is delegated to the shared TraiterKeyDown and TraiterKeyPress of the base
    ''' screen.
    ''' </summary>
    Private Sub frmTransfertCaC_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        TraiterKeyDown(sender, e)
    End Sub

    Private Sub frmTransfertCaC_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        TraiterKeyPress(sender, e)
    End Sub

    Private Sub frmTransfertCaC_TooltipActivationChange(ByVal Etat As Boolean) Handles Me.agTooltipActivationChange
        ToolTip1.Active = Etat
    End Sub

End Class
