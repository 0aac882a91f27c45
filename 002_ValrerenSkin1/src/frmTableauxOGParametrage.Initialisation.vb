' Sets up a parameter screen for legal tables and launches a table-maintenance form. On load it
' applies the shared look, size and title, and clears the error markers. It then shows the stored
' settings for OG24, OG27 and OG31, plus the balance settings on versions above 70. Toggling
' tooltips on the form is copied onto the tooltip of each child control. The manual-parameter
' button asks for confirmation, then opens a maintenance form on the same MDI parent and hides
' this one. That form's closing is routed to AdvancedParamClosed.
Imports Valreren.Kernel
Imports System.Windows.Forms
Imports Valreren.Report

Partial Public Class frmTableauxOGParametrage
    Inherits modTooltipAide

    Private m_Modifie As Boolean = False
    Private m_AnciensComptesOG24 As System.Collections.ArrayList = New System.Collections.ArrayList

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Initialisation"

    ''' <summary>
    ''' Each custom control owns its own ToolTip1, so switching the form-level state is not enough
    ''' on its own. The new state is copied onto every listed control and then onto the form's own
    ''' ToolTip1. A control added to the screen but left out of this list would keep its previous
    ''' tooltip state.
    ''' </summary>
    Private Sub frmTableauxOGParametrage_agTooltipActivationChange(ByVal Etat As Boolean) Handles Me.agTooltipActivationChange
        c24DX.ToolTip1.Active = Etat
        c24EA.ToolTip1.Active = Etat
        c24ED.ToolTip1.Active = Etat
        c24EG.ToolTip1.Active = Etat
        c24EN.ToolTip1.Active = Etat
        c24ER.ToolTip1.Active = Etat
        c24EU.ToolTip1.Active = Etat
        c24FA.ToolTip1.Active = Etat
        c24FD1.ToolTip1.Active = Etat
        c24FD2.ToolTip1.Active = Etat
        c24FD3.ToolTip1.Active = Etat
        c24FK.ToolTip1.Active = Etat
        c24FR.ToolTip1.Active = Etat
        cAZ1.ToolTip1.Active = Etat
        cAZ2.ToolTip1.Active = Etat
        cAZ3.ToolTip1.Active = Etat
        cAZ4.ToolTip1.Active = Etat
        cBC1.ToolTip1.Active = Etat
        cBC2.ToolTip1.Active = Etat
        cBC3.ToolTip1.Active = Etat
        cBC4.ToolTip1.Active = Etat
        ' Balance
        cCTP0.ToolTip1.Active = Etat
        cLIB0.ToolTip1.Active = Etat

        cCTP1.ToolTip1.Active = Etat
        cLIB1.ToolTip1.Active = Etat

        cCTP2.ToolTip1.Active = Etat
        cLIB2.ToolTip1.Active = Etat

        cCTP3.ToolTip1.Active = Etat
        cLIB3.ToolTip1.Active = Etat

        cCTP4.ToolTip1.Active = Etat
        cLIB4.ToolTip1.Active = Etat

        cCTP6.ToolTip1.Active = Etat
        cLIB6.ToolTip1.Active = Etat

        cCTP7.ToolTip1.Active = Etat
        cLIB7.ToolTip1.Active = Etat

        cCTP9_A.ToolTip1.Active = Etat
        cLIB9_A.ToolTip1.Active = Etat

        cCTP9_F_A.ToolTip1.Active = Etat
        cLIB9_F_A.ToolTip1.Active = Etat

        cCTP9_F_R.ToolTip1.Active = Etat
        cLIB9_F_R.ToolTip1.Active = Etat

        CtrlDeuxBoutons1.ToolTip1.Active = Etat
        CtrlParamManuel.ToolTip1.Active = Etat
        ToolTip1.Active = Etat
    End Sub

    Private Sub frmTableauxOGParametrage_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Valreren.Kernel.OutilsEcran.TraiterKeyDown(sender, e)
    End Sub
    Private Sub frmTableauxOGParametrage_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Valreren.Kernel.OutilsEcran.TraiterKeyPress(sender, e)
    End Sub
    ''' <summary>
    ''' Steps run in order: template setup, look and size, then the cancel button and title. Next
    ''' come cleared error markers and the parameter displays. Buttons are activated last, after
    ''' every tab has been filled.
    ''' </summary>
    Public Sub frmTableauxOGParametrage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.InitialiserModele(Me.ToolTip1, Me.HelpProvider1, False, Nothing, Nothing)
        Valreren.Kernel.OutilsEcran.ChangerLook(Me, True, True, True)
        Valreren.Kernel.OutilsEcran.ChangerTaille(Me, False, False)
        ' The second button of the pair becomes the form's CancelButton, so in WinForms the Escape
        ' key triggers it.
        Me.CancelButton = CtrlDeuxBoutons1.btn2
        Valreren.Kernel.OutilsEcran.ChangerTitre(Me, "Titre00154", "")
        '  ;Paramètres des tableaux légaux

        'Effacer les messages d'erreur de saisie
        ErrorProvider1.SetError(c24DX, "")
        ErrorProvider1.SetError(c24EA, "")
        ErrorProvider1.SetError(c24ED, "")
        ErrorProvider1.SetError(c24EG, "")
        ErrorProvider1.SetError(c24EN, "")
        ErrorProvider1.SetError(c24ER, "")
        ErrorProvider1.SetError(c24EU, "")
        ErrorProvider1.SetError(c24FA, "")
        ErrorProvider1.SetError(c24FD1, "")
        ErrorProvider1.SetError(c24FD2, "")
        ErrorProvider1.SetError(c24FD3, "")
        ErrorProvider1.SetError(c24FK, "")
        ErrorProvider1.SetError(c24FR, "")

        ErrorProvider1.SetError(cAZ1, "")
        ErrorProvider1.SetError(cAZ2, "")
        ErrorProvider1.SetError(cAZ3, "")
        ErrorProvider1.SetError(cAZ4, "")

        ErrorProvider1.SetError(cBC1, "")
        ErrorProvider1.SetError(cBC2, "")
        ErrorProvider1.SetError(cBC3, "")
        ErrorProvider1.SetError(cBC4, "")

        'Effacer les messages d'erreur de saisie
        EffacerErreursBalance()


        'Charger les paramétrages des Tableaux OG24, OG27
        AfficherParametres("OG24")
        ' OG24, OG27 and OG31 are shown on every version. Only the balance section below depends
        ' on the protection version.
        AfficherParametres("OG27")

        'Ajout 19/10/2004
        AfficherParametres("OG31")

        'pas de Balance avant V7 ou 72
        If Protection.Version <= 70 Then
            ' The test is inclusive: version 70 loses the balance tab while version 71 keeps it.
            ' When the tab is removed, its controls stay on the form but cannot be reached. The
            ' balance settings are then neither loaded through TableauxOG nor displayed by this
            ' form.
            TabControl1.TabPages.Remove(balctp0)
        Else
            'Charger le fichier des comptes de la balance
            Valreren.Kernel.TableauxOG.ChargementParametrageBalance()
            'Afficher les comptes envoyés
            AfficherParametres("BALANCE")
        End If
        'Activer les boutons OK et Annuler
        Me.ActiverBoutons()
    End Sub

    ''' <summary>
    ''' Clears the markers of the ten balance code/label pairs: 0, 1, 2, 3, 4, 6, 7, 9_A, 9_F_A and
    ''' 9_F_R. Keeping this separate from the OG markers lets the balance set be reset by itself.
    ''' Load calls it even when the balance tab has just been removed.
    ''' </summary>
    Private Sub EffacerErreursBalance()
        ErrorProvider1.SetError(cCTP0, "")
        ErrorProvider1.SetError(cLIB0, "")
        ErrorProvider1.SetError(cCTP1, "")
        ErrorProvider1.SetError(cLIB1, "")
        ErrorProvider1.SetError(cCTP2, "")
        ErrorProvider1.SetError(cLIB2, "")
        ErrorProvider1.SetError(cCTP3, "")
        ErrorProvider1.SetError(cLIB3, "")
        ErrorProvider1.SetError(cCTP4, "")
        ErrorProvider1.SetError(cLIB4, "")
        ErrorProvider1.SetError(cCTP6, "")
        ErrorProvider1.SetError(cLIB6, "")
        ErrorProvider1.SetError(cCTP7, "")
        ErrorProvider1.SetError(cLIB7, "")
        ErrorProvider1.SetError(cCTP9_A, "")
        ErrorProvider1.SetError(cLIB9_A, "")
        ErrorProvider1.SetError(cCTP9_F_A, "")
        ErrorProvider1.SetError(cLIB9_F_A, "")
        ErrorProvider1.SetError(cCTP9_F_R, "")
        ErrorProvider1.SetError(cLIB9_F_R, "")
    End Sub

#End Region

#Region "Boutons"
    Private Sub CtrlExit1_agClick()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Nothing happens unless the user answers Yes to the critical Yes/No prompt. The maintenance
    ''' form then targets the PARAMOG table. It uses the archive base path when the user is in
    ''' archive mode, otherwise the normal base path.
    ''' </summary>
    Private Sub CtrlParam_agClick() Handles CtrlParamManuel.agClick
        If Valreren.Kernel.OutilsEcran.Confirmer("", "MsgAttention", "", "Msg000127", MsgBoxStyle.Critical + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then


            'Appeler la bonne Vue Access directement ou passer par la récupération du nom
            Dim F As New Valreren.Kernel.frmMaintenanceModifTable(iUtilisateur.Base, IIf(iUtilisateur.ModeArchive, iUtilisateur.CheminBaseArchive, iUtilisateur.CheminBase), "PARAMOG")
            ' The closing handler is attached before Show, so the closing of the maintenance form
            ' is always routed to AdvancedParamClosed.
            AddHandler F.FormClosed, AddressOf AdvancedParamClosed
            F.MdiParent = Me.MdiParent
            ' This form is hidden rather than closed, so its instance and fields survive while the
            ' maintenance form sharing its MDI parent is open.
            Me.Visible = False
            F.Show()
        End If
    End Sub

#End Region

End Class
