Imports Valreren.Kernel
Imports Valreren.Kernel.OutilsEcran

''' <summary>
''' Virements internes d'un compte de trésorerie à un autre, et dépôts d'espèces en banque (de la
''' caisse, compte 0) : chaque virement enregistre au brouillard une dépense du compte de départ et une
''' recette du compte d'arrivée (OutilsSaisie.EnregistrerVirement). L'écran reste ouvert pour le suivant.
''' </summary>
Public Class frmVirementsInternes
    Inherits modTooltipAide

    ''' <summary>
    ''' The same screen serves both uses. In DepotsEspeces mode the departure account is fixed to
    ''' "0" and cannot be edited.
    ''' </summary>
    Public Enum eMode
        VirementsInternes
        DepotsEspeces
    End Enum

    ''' <summary>
    ''' Fixed by the constructor. Load reads it for the title and the departure field, and Nouveau
    ''' reads it for the default label and departure account.
    ''' </summary>
    Private m_mode As eMode
    ''' <summary>
    ''' True once any field reports a modified value. Nouveau clears it, and the exit button uses it
    ''' to decide whether to ask for confirmation.
    ''' </summary>
    Private m_saisieEC As Boolean = False

    Public Sub New(ByVal Mode As eMode)
        InitializeComponent()
        m_mode = Mode
    End Sub

    Private Function Zones() As Control()
        Return New Control() {cDAT, cLIB, cREF, cMTE, cDEP, cARR}
    End Function

    Private Sub frmVirementsInternes_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        InitialiserModele(ToolTip1, HelpProvider1, False, Nothing, Nothing)
        ChangerLook(Me, True, True, True)
        ChangerTaille(Me, False, False)
        CancelButton = CtrlExit1.btnExit
        ' In deposit mode cDEP is disabled, so the "0" written by Nouveau cannot be changed by the
        ' user.
        If m_mode = eMode.DepotsEspeces Then
            ChangerTitre(Me, "", "Dépôts d'espèces en banque")
            cDEP.Enabled = False
        Else
            ChangerTitre(Me)
        End If
        ' Only the date survives between entries; Nouveau resets everything else.
        cDAT.agDateValue = OutilsSaisie.DateParDefaut("D")
        Nouveau()
    End Sub

    Private Sub Nouveau()
        ' The default label is reapplied after each successful save or cancel, so every new entry
        ' starts with the label of the current mode.
        cLIB.agValue = IIf(m_mode = eMode.DepotsEspeces, "Dépôt d'espèces", "Virement interne")
        cREF.agValue = ""
        cMTE.agValue = 0
        ' Deposits always start from account "0"; internal transfers start with no departure
        ' account.
        cDEP.agValue = IIf(m_mode = eMode.DepotsEspeces, "0", "")
        cARR.agValue = ""
        ErrorProvider1.Clear()
        m_saisieEC = False
        ActiveControl = cDAT
    End Sub

    Private Sub Zone_agSaisieTerminee(ByVal Ctrl As Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) _
        Handles cDAT.agSaisieTerminee, cLIB.agSaisieTerminee, cREF.agSaisieTerminee, cMTE.agSaisieTerminee, cDEP.agSaisieTerminee, cARR.agSaisieTerminee
        ' Both account fields are mandatory. An empty account that has no other error is given the
        ' required-field message, so it is marked on the form like any other field error.
        If (Ctrl Is cDEP Or Ctrl Is cARR) AndAlso Erreur = "" AndAlso DirectCast(Ctrl, ctrlCpteTres).agValue = "" Then Erreur = Ressources.LireChaine("ErrChampObligatoire", False)
        OutilsEcran.Erreur(Erreur, ErrorProvider1.GetError(Ctrl), ErrorProvider1, Ctrl)
        If ValeurModifiee Then m_saisieEC = True
    End Sub

    Private Sub CtrlEnregistrerAnnuler1_agEnregistrerclick() Handles CtrlEnregistrerAnnuler1.agEnregistrerclick
        If OutilsSaisie.SaisieRefusee(Me, ErrorProvider1, Zones()) Then Exit Sub
        ' Example: a deposit whose arrival account is "0" matches the fixed departure "0" and is
        ' refused, with the error shown on cArr.
        If cDEP.agValue = cARR.agValue Then
            MessageErreur("MsgAttention", "Err00083", "", "", ErrorProvider1, cARR)
            Exit Sub
        End If
        ' EnregistrerVirement returns an array. A non-zero first element clears the screen for the
        ' next transfer; zero leaves the entry in place.
        If OutilsSaisie.EnregistrerVirement(cDAT.agDateValue, cLIB.agValue, cREF.agValue, cMTE.agValue, cDEP.agValue, cARR.agValue)(0) <> 0 Then Nouveau()
    End Sub

    Private Sub CtrlEnregistrerAnnuler1_agAnnulerclick() Handles CtrlEnregistrerAnnuler1.agAnnulerclick
        Nouveau()
    End Sub

    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick
        ' Confirmation is asked only if m_saisieEC is set; any answer but Yes cancels the close.
        If m_saisieEC AndAlso Confirmer("", "Titre00005", "", "Msg000001", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        Close()
    End Sub

    Private Sub frmVirementsInternes_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        TraiterKeyDown(sender, e)
    End Sub

    Private Sub frmVirementsInternes_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        TraiterKeyPress(sender, e)
    End Sub

    Private Sub frmVirementsInternes_TooltipActivationChange(ByVal Etat As Boolean) Handles Me.agTooltipActivationChange
        ToolTip1.Active = Etat
    End Sub

End Class
