Imports Valreren.Kernel

''' <summary>
''' Saisie du remboursement d'une échéance d'emprunt : la part de capital et la part d'intérêts deviennent deux
''' dépenses du brouillard, payées par le même compte de trésorerie, chacune sur son compte de la nomenclature.
''' </summary>
Public Class Frmsaisieemprunts
    Inherits modTooltipAide

    Public Enum eMODE
        Depuismenusaisie
    End Enum
    Public Enum eMODESAISIE
        Modification
    End Enum

    Private m_mode As eMODE
    Private m_modesaisie As eMODESAISIE

    Public Sub New(ByVal Mode As eMODE, ByVal ModeSaisie As eMODESAISIE)
        MyBase.New()
        InitializeComponent()
        m_mode = Mode
        m_modesaisie = ModeSaisie
    End Sub

    Private Sub Frmsaisieemprunts_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        InitialiserModele(ToolTip1, HelpProvider1, False, Nothing, Nothing)
        OutilsEcran.ChangerLook(Me, True, True, True)
        OutilsEcran.ChangerTitre(Me)
        Me.CancelButton = CtrlExit1.btnExit
        cCPTCAPITAL.agSelection = "TYP = 'DEP'"
        cCPTINTERETS.agSelection = "TYP = 'DEP'"
        ' Les intérêts vont par défaut sur le premier compte des frais financiers (rubrique 31).
        cCPTINTERETS.agValue = PremierCompteDeRubrique("31")
        cCTP.agValue = Params.iCompta.DefCompteTresorerie
        AfficherTotal()
    End Sub

    Private Sub Frmsaisieemprunts_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        OutilsEcran.TraiterKeyDown(sender, e)
    End Sub

    Private Sub Frmsaisieemprunts_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        OutilsEcran.TraiterKeyPress(sender, e)
    End Sub

    Private Sub AfficherTotal() Handles cCAPITAL.agSaisieTerminee, cINTERETS.agSaisieTerminee
        lblTotal.Text = "Montant de l'échéance : " & OutilsConv.MontantPourAffichage(cCAPITAL.agValue + cINTERETS.agValue) & " €"
    End Sub

    ''' <summary>
    ''' Enregistre une échéance : les parts non nulles deviennent des dépenses du brouillard à la même date, sur le
    ''' même compte de trésorerie et avec le même libellé. Rien n'est écrit si une part est refusée. Renvoie "" ou le
    ''' message de refus.
    ''' </summary>
    Public Shared Function EnregistrerRemboursement(ByVal Dat As Date, ByVal CompteTresorerie As String, ByVal Libelle As String,
                                                    ByVal Capital As Double, ByVal CompteCapital As String,
                                                    ByVal Interets As Double, ByVal CompteInterets As String) As String
        If Math.Round(Capital, 2) < 0 Or Math.Round(Interets, 2) < 0 Or Math.Round(Capital + Interets, 2) <= 0 Then Return "Saisissez la part de capital et la part d'intérêts de l'échéance."
        If If(Libelle, "").Trim = "" Then Return "Le libellé est obligatoire."
        Dim Parts(,) As Object = {{Capital, CompteCapital}, {Interets, CompteInterets}}
        For i As Integer = 0 To 1
            If Math.Round(Parts(i, 0), 2) <> 0 Then
                Dim msg As String = ControlerEcriture(Dat, Parts(i, 1), CompteTresorerie, Parts(i, 0))
                If msg <> "" Then Return msg
            End If
        Next
        For i As Integer = 0 To 1
            If Math.Round(Parts(i, 0), 2) <> 0 Then CreerEcritureBrouillard(Dat, Parts(i, 1), CompteTresorerie, Parts(i, 0), Libelle, "")
        Next
        Return ""
    End Function

    Private Sub cEnregistrer_agClick() Handles cEnregistrer.agClick
        ' le focus quitte la zone en cours pour que sa saisie soit prise
        Me.ActiveControl = txtLIB
        If Protection.VerifierLimite(Protection.eTypeLimite.Emprunts, "Err00082") Then Exit Sub
        Dim msg As String = ""
        Try
            msg = EnregistrerRemboursement(cDAT.agDateValue, cCTP.agValue, txtLIB.Text, cCAPITAL.agValue, cCPTCAPITAL.agValue, cINTERETS.agValue, cCPTINTERETS.agValue)
        Catch ex As Exception
            Outils.AfficherException(ex, "", "")
            Exit Sub
        End Try
        If msg <> "" Then
            SignalerErreur(msg)
        Else
            OutilsEcran.MessageInformation("Titre00080", "", "", "L'échéance est enregistrée dans le brouillard des dépenses.")
            ' prêt pour l'échéance suivante : mêmes comptes et même libellé
            cCAPITAL.agValue = 0
            cINTERETS.agValue = 0
            AfficherTotal()
            Me.ActiveControl = cDAT
        End If
    End Sub

    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick
        Me.Close()
    End Sub

End Class
