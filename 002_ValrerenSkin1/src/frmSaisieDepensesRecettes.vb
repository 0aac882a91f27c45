Imports Valreren.Kernel
Imports Valreren.Kernel.OutilsConv
Imports Valreren.Kernel.OutilsEcran
Imports Valreren.Kernel.Params

''' <summary>
''' Saisie d'une dépense ou d'une recette du brouillard, nouvelle (ID 0 : l'écran reste ouvert pour la
''' suivante) ou modifiée (elle garde son ID). Sert aussi aux écritures proposées par d'autres écrans :
''' règlement d'un tiers payant (recette), reste dû (acte en tiers payant, trésorerie 9) et commission
''' d'une remise de cartes bancaires (dépense). Chaque mode rend compte de sa fin par son évènement.
''' </summary>
Public Class frmSaisieDepensesRecettes
    Inherits modTooltipAide

    Public Enum eMODE
        Depenses
        Recettes
        EcritureReglementTP
        EcritureResteDu
        fraisremiseCB
    End Enum

    ''' <summary>Fin de la saisie ; 0 si rien n'a été enregistré.</summary>
    Public Event agSaisieTerminee(ByVal DernierIdModifie As Integer)
    Public Event agEcritureReglementTPTerminee(ByVal Annulation As Boolean, ByVal MontantSaisi As Double, ByVal DateSaisie As Date, ByVal ReferenceSaisie As String)
    Public Event agEcritureResteDuTerminee(ByVal Annulation As Boolean)
    Public Event remiseavecfraisterminee(ByVal RemiseValidee As Boolean)

    ''' <summary>
    ''' The mode selects the title, the account filter, the proposed values, whether the screen
    ''' stays open and which end event is raised.
    ''' </summary>
    Private m_mode As eMODE
    Private m_date As Date
    Private m_id As Integer = 0
    Private m_champ As Integer = -1
    ''' <summary>
    ''' Third party written on the entry only in EcritureResteDu mode.
    ''' </summary>
    Private m_tiers As String = ""
    ''' <summary>
    ''' Label, amount and reference proposed for a new entry. With the first constructor they stay
    ''' empty or 0.
    ''' </summary>
    Private m_libelle As String = ""
    Private m_montant As Double = 0
    Private m_reference As String = ""
    ''' <summary>
    ''' Enables or disables the reference zone at load.
    ''' </summary>
    Private m_saisieReference As Boolean = True
    ''' <summary>
    ''' In EcritureReglementTP it is used only if above 0. In fraisremiseCB it is always used, so 0
    ''' gives treasury "0".
    ''' </summary>
    Private m_tresorerie As Integer = 0
    Private m_banque As String = ""
    ''' <summary>L'écriture modifiée (ses zones non affichées sont gardées).</summary>
    Private m_ligne As DataRow = Nothing
    ''' <summary>
    ''' ID of the last saved entry. Each end event derives from it whether the entry was saved.
    ''' </summary>
    Private m_dernierId As Integer = 0
    ''' <summary>Une zone a été modifiée depuis le dernier affichage ou enregistrement.</summary>
    Private m_saisieEC As Boolean = False

    ''' <param name="ChampActif">zone qui reçoit le curseur : 0 date, 1 libellé, 2 référence, 3 montant, 4 compte, 5 trésorerie, 6 pourcentage, 7 banque</param>
    Public Sub New(ByVal Mode As eMODE, ByVal DateSaisie As Date, ByVal IdEcriture As Long, ByVal ChampActif As Integer)
        InitializeComponent()
        m_mode = Mode
        m_date = DateSaisie
        m_id = CInt(IdEcriture)
        m_champ = ChampActif
    End Sub

    ''' <summary>Ecriture proposée par un autre écran (règlement de tiers payant, reste dû, commission de remise).</summary>
    ''' <param name="SaisieReference">la référence peut être saisie</param>
    ''' <param name="CompteTresorerie">compte de trésorerie proposé (0 : celui des paramètres)</param>
    Public Sub New(ByVal Tiers As String, ByVal DateSaisie As Date, ByVal Libelle As String, ByVal Montant As Double, ByVal Mode As eMODE, ByVal Reference As String, ByVal SaisieReference As Boolean, ByVal CompteTresorerie As Integer, Optional ByVal Banque As String = "")
        ' Always a new entry (ID 0) with the default focus.
        Me.New(Mode, DateSaisie, 0, -1)
        m_tiers = Tiers
        m_libelle = Libelle
        m_montant = Montant
        m_reference = Reference
        m_saisieReference = SaisieReference
        m_tresorerie = CompteTresorerie
        m_banque = Banque
    End Sub

    ''' <summary>
    ''' The order matches the ChampActif indexes 0 to 7 used in Shown.
    ''' </summary>
    Private Function Zones() As Control()
        Return New Control() {cDAT, cLIB, cREF, cMTE, cCPT, cCTP, cPCT, cBQE}
    End Function

    Private Sub frmSaisieDepensesRecettes_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        InitialiserModele(ToolTip1, HelpProvider1, False, Nothing, Nothing)
        ChangerLook(Me, True, True, True)
        ChangerTaille(Me, False, False)
        CancelButton = CtrlExit1.btnExit
        Select Case m_mode
            Case eMODE.Depenses : ChangerTitre(Me, "", "Saisie des dépenses")
            Case eMODE.Recettes : ChangerTitre(Me, "", "Saisie des recettes")
            Case eMODE.EcritureReglementTP : ChangerTitre(Me, "", "Règlement de tiers payant")
            Case eMODE.EcritureResteDu : ChangerTitre(Me, "Titre00141", "")
            Case eMODE.fraisremiseCB : ChangerTitre(Me, "", Ressources.LireChaine("Lib00178", False))
        End Select
        ' Expenses and card commission choose among DEP accounts, the other modes among REC
        ' accounts.
        cCPT.agSelection = IIf(m_mode = eMODE.Depenses Or m_mode = eMODE.fraisremiseCB, "TYP = 'DEP'", "TYP = 'REC'")
        cREF.Enabled = m_saisieReference
        ' For the remainder due, account and treasury are fixed by Afficher to the payer account
        ' and treasury 9.
        If m_mode = eMODE.EcritureResteDu Then
            cCPT.Enabled = False
            cCTP.Enabled = False
        End If
        ' The row must be read before Afficher, which chooses between loading it and proposing
        ' values.
        If m_id <> 0 Then m_ligne = OutilsSaisie.LireEcriture(m_id)
        Afficher()
    End Sub

    Private Sub frmSaisieDepensesRecettes_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Dim z() As Control = Zones()
        ' The requested zone is used only if it is in range and enabled, visibility is not
        ' checked. For example, 2 with the reference locked gives cLIB.
        If m_champ >= 0 AndAlso m_champ < z.Length AndAlso z(m_champ).Enabled Then ActiveControl = z(m_champ) Else ActiveControl = cLIB
    End Sub

    ''' <summary>Les zones de l'écriture modifiée, ou celles proposées pour une nouvelle écriture.</summary>
    Private Sub Afficher()
        If m_ligne IsNot Nothing Then
            cDAT.agDateValue = m_ligne("DAT")
            cLIB.agValue = DBnullDonneVide(m_ligne("LIB"))
            cREF.agValue = DBnullDonneVide(m_ligne("REF"))
            cMTE.agValue = DBnullDonneDoubleZero(m_ligne("MTE"))
            cCPT.agValue = DBnullDonneVide(m_ligne("CPT"))
            cCTP.agValue = DBnullDonneVide(m_ligne("CTP"))
            cPCT.agValue = CStr(DBnullDonneDoubleZero(m_ligne("PCT")))
            cBQE.agValue = DBnullDonneVide(m_ligne("BQE"))
        Else
            cDAT.agDateValue = m_date
            cLIB.agValue = m_libelle
            cREF.agValue = m_reference
            cMTE.agValue = m_montant
            cCPT.agValue = ""
            cCTP.agValue = ""
            cPCT.agValue = ""
            cBQE.agValue = m_banque
            Select Case m_mode
                Case eMODE.EcritureReglementTP
                    ' For a payer settlement the treasury comes first from the caller's value
                    ' above 0, then from the payer treasury parameter, then from the general
                    ' default.
                    cCPT.agValue = iCompta.DefCompteRecette
                    If m_tresorerie > 0 Then
                        cCTP.agValue = CStr(m_tresorerie)
                    ElseIf iCompta.DefCompteTresorerieTP <> "" Then
                        cCTP.agValue = iCompta.DefCompteTresorerieTP
                    Else
                        cCTP.agValue = iCompta.DefCompteTresorerie
                    End If
                Case eMODE.EcritureResteDu
                    cCPT.agValue = iCompta.DefCompteTP
                    cCTP.agValue = "9"
                Case eMODE.fraisremiseCB
                    cCTP.agValue = CStr(m_tresorerie)
            End Select
        End If
        ' Runs for edited entries as well, so the values the account forces (treasury 9, a fixed
        ' percentage) replace the stored ones.
        If cCPT.agValue <> "" Then AppliquerCompte()
        ErrorProvider1.Clear()
        m_saisieEC = False
    End Sub

    ''' <summary>
    ''' Valeurs tirées du compte (comme pour les écritures-type) : trésorerie et pourcentage par défaut,
    ''' trésorerie 9 imposée aux comptes sans règlement ou de rubrique 90, pourcentage imposé aux
    ''' recettes et aux rubriques 6x, banque émettrice pour les chèques reçus.
    ''' </summary>
    Private Sub AppliquerCompte()
        ' Defaults fill only an empty treasury and an empty or "0" percentage, then the forced
        ' rules apply. For example, a REC account in rubric 71 gives 0, another REC account 100,
        ' and rubric 64 gives 0.
        Dim rub As String = cCPT.agRubriqueCompte
        If cCTP.agValue = "" Then cCTP.agValue = cCPT.agCompteTresorerie
        If cPCT.agValue = "" Or cPCT.agValue = "0" Then cPCT.agValue = CStr(cCPT.agPourcentProf)
        If cCPT.agPasDeReglement Or rub = "90" Then
            cCTP.agValue = "9"
            cCTP.Enabled = False
        Else
            ' Treasury is unlocked again for an ordinary account, except for a remainder due.
            cCTP.Enabled = (m_mode <> eMODE.EcritureResteDu)
        End If
        If cCPT.agTypeCompte = "REC" Then
            cPCT.Enabled = False
            cPCT.agValue = IIf(Strings.Left(rub, 1) = "7", "0", "100")
        ElseIf Strings.Left(rub, 1) = "6" Then
            cPCT.Enabled = False
            cPCT.agValue = "0"
        Else
            cPCT.Enabled = True
        End If
        ActiverBQE()
    End Sub

    Private Sub ActiverBQE()
        ' The bank is asked only for a receipt paid through treasury "6", and is emptied
        ' otherwise.
        cBQE.Enabled = (cCPT.agTypeCompte = "REC" And cCTP.agValue = "6")
        If Not cBQE.Enabled Then cBQE.agValue = ""
    End Sub

    Private Sub Zone_agSaisieTerminee(ByVal Ctrl As Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) _
        Handles cDAT.agSaisieTerminee, cLIB.agSaisieTerminee, cREF.agSaisieTerminee, cMTE.agSaisieTerminee, cCPT.agSaisieTerminee, cCTP.agSaisieTerminee, cPCT.agSaisieTerminee, cBQE.agSaisieTerminee
        ' A percentage above 100, such as 120, becomes an error before it is shown.
        If Ctrl Is cPCT AndAlso Erreur = "" AndAlso Val(cPCT.agValue) > 100 Then Erreur = Ressources.LireChaine("Err00011", False)
        OutilsEcran.Erreur(Erreur, ErrorProvider1.GetError(Ctrl), ErrorProvider1, Ctrl)
        If Not ValeurModifiee Then Exit Sub
        m_saisieEC = True
        ' The account's values are applied only when the account is free of errors. The bank zone
        ' is updated on any treasury change, even one in error.
        If Ctrl Is cCPT And Erreur = "" Then AppliquerCompte()
        If Ctrl Is cCTP Then ActiverBQE()
    End Sub

    Private Function Enregistrer() As Boolean
        If OutilsSaisie.SaisieRefusee(Me, ErrorProvider1, Zones()) Then Return False
        Dim Ecr As New EcritureSaisie With {.Dat = cDAT.agDateValue, .Libelle = cLIB.agValue, .Reference = cREF.agValue,
            .Montant = cMTE.agValue, .Compte = cCPT.agValue, .Tresorerie = cCTP.agValue, .Pourcentage = Val(cPCT.agValue), .Banque = cBQE.agValue}
        ' Only the remainder due is saved as an act, with the caller's third party. The other
        ' modes leave Typ unset.
        If m_mode = eMODE.EcritureResteDu Then
            Ecr.Typ = "A"
            Ecr.Tiers = m_tiers
        End If
        ' An edited entry keeps the act fields this screen does not show, and its third party
        ' comes from the row.
        If m_ligne IsNot Nothing Then
            ' zones de l'écriture que cet écran n'affiche pas
            Ecr.Acte = DBnullDonneVide(m_ligne("ACT"))
            Ecr.Tiers = DBnullDonneVide(m_ligne("TIE"))
            Ecr.Coefficient = DBnullDonneDoubleZero(m_ligne("COE"))
            Ecr.Autre = DBnullDonneDoubleZero(m_ligne("AUT"))
            Ecr.Groupe = Not IsDBNull(m_ligne("GRP")) AndAlso CBool(m_ligne("GRP"))
        End If
        Dim msg As String = Ecr.Verifier()
        If msg <> "" Then
            MessageErreur("MsgAttention", "", "", msg, Nothing, Nothing)
            Return False
        End If
        ' un montant positif sur les rubriques 02 et 03 est à confirmer
        If (cCPT.agRubriqueCompte = "02" Or cCPT.agRubriqueCompte = "03") And cMTE.agValue > 0 Then
            msg = Ressources.LireChaine("Msg000008", False).Replace("%1", CStr(cMTE.agValue)).Replace("%2", "-" & CStr(cMTE.agValue))
            If Confirmer("", "Titre00013", msg, "", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Return False
        End If
        ' m_id is passed only when editing. 0 creates a new entry.
        Dim Id As Integer = Ecr.Enregistrer(IIf(m_ligne Is Nothing, 0, m_id))
        If Id = 0 Then Return False
        m_dernierId = Id
        m_saisieEC = False
        Return True
    End Function

    Private Sub CtrlEnregistrerAnnuler1_agEnregistrerclick() Handles CtrlEnregistrerAnnuler1.agEnregistrerclick
        If Not Enregistrer() Then Exit Sub
        ' Only new expenses and receipts keep the screen open. The modes used by other screens
        ' close after one save.
        If m_ligne Is Nothing And (m_mode = eMODE.Depenses Or m_mode = eMODE.Recettes) Then
            ' écriture suivante, à la même date
            m_date = cDAT.agDateValue
            Afficher()
            ActiveControl = cLIB
        Else
            Close()
        End If
    End Sub

    Private Sub CtrlEnregistrerAnnuler1_agAnnulerclick() Handles CtrlEnregistrerAnnuler1.agAnnulerclick
        ' Cancel redisplays the stored or proposed values and discards any typing.
        Afficher()
        ActiveControl = cLIB
    End Sub

    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick
        ' Confirmation is asked only while there are unsaved changes.
        If m_saisieEC AndAlso Confirmer("", "Titre00005", "", "Msg000001", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        Close()
    End Sub

    Private Sub frmSaisieDepensesRecettes_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' Each mode reports its end. The settlement event sends the amount, date and reference as
        ' the zones hold them at closing, including when nothing was saved.
        Select Case m_mode
            Case eMODE.EcritureReglementTP
                RaiseEvent agEcritureReglementTPTerminee(m_dernierId = 0, cMTE.agValue, cDAT.agDateValue, cREF.agValue)
            Case eMODE.EcritureResteDu
                RaiseEvent agEcritureResteDuTerminee(m_dernierId = 0)
            Case eMODE.fraisremiseCB
                RaiseEvent remiseavecfraisterminee(m_dernierId <> 0)
            Case Else
                RaiseEvent agSaisieTerminee(m_dernierId)
        End Select
    End Sub

    Private Sub frmSaisieDepensesRecettes_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        TraiterKeyDown(sender, e)
    End Sub

    Private Sub frmSaisieDepensesRecettes_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        TraiterKeyPress(sender, e)
    End Sub

    Private Sub frmSaisieDepensesRecettes_TooltipActivationChange(ByVal Etat As Boolean) Handles Me.agTooltipActivationChange
        ToolTip1.Active = Etat
    End Sub

End Class
