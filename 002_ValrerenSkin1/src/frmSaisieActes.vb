Imports Valreren.Kernel
Imports Valreren.Kernel.OutilsConv
Imports Valreren.Kernel.OutilsEcran
Imports Valreren.Kernel.Params

''' <summary>
''' Saisie d'un acte médical du brouillard, nouveau (ID 0 : l'écran reste ouvert pour le suivant) ou
''' modifié (il garde son ID) : patient (fichier des patients, nom éventuellement lu dans le logiciel
''' médical par DDE), acte et coefficient, tiers payant, montant, trésorerie ; valeurs proposées par les
''' paramètres de saisie (agfprm). En grappe, les actes d'un même tiers payant forment un groupe
''' (OutilsSaisie.EnregistrerActeGrappe).
''' </summary>
Public Class frmSaisieActes
    Inherits modTooltipAide

    ''' <summary>Fin de la saisie ; 0 si rien n'a été enregistré.</summary>
    Public Event agSaisieTerminee(ByVal DernierIdModifie As Integer)

    ''' <summary>
    ''' Date proposed for a new act. After each new act is saved it takes the date just entered, so
    ''' the next act gets the same date.
    ''' </summary>
    Private m_date As Date
    ''' <summary>
    ''' 0 for a new act. Any other value is read into m_ligne at load, and the act is then edited
    ''' under this ID.
    ''' </summary>
    Private m_id As Integer = 0
    ''' <summary>
    ''' Index into the Champs array built in Shown. -1, or any value out of range, gives the default
    ''' focus.
    ''' </summary>
    Private m_champ As Integer = -1
    Private m_grappe As Boolean = False
    ''' <summary>
    ''' Stays 0 until the first save in cluster mode. It then holds the number from
    ''' NumeroDeGrappeSuivant, and every later act of the same screen reuses that number.
    ''' </summary>
    Private m_numeroGrappe As Long = 0
    ''' <summary>
    ''' Nothing for a new act. This decides whether Afficher loads a row or proposes defaults,
    ''' whether Enregistrer passes m_id, and whether a save closes the screen.
    ''' </summary>
    Private m_ligne As DataRow = Nothing
    ''' <summary>
    ''' ID of the last act saved, passed out by agSaisieTerminee on close. It stays 0 if nothing was
    ''' saved.
    ''' </summary>
    Private m_dernierId As Integer = 0
    ''' <summary>
    ''' Set by any changed zone and cleared by Afficher and by a successful save. Exit asks for
    ''' confirmation only while it is set.
    ''' </summary>
    Private m_saisieEC As Boolean = False

    ''' <param name="ChampActif">zone qui reçoit le curseur : 0 patient, 1 référence, 2 tiers payant, 3 acte,
    ''' 4 coefficient, 5-6 montant, 7 dont autre, 8-9 compte, 10 trésorerie, 11 banque, 12-13 date</param>
    ''' <param name="Grappe">saisie en grappe des actes d'un tiers payant</param>
    Public Sub New(ByVal DateSaisie As Date, ByVal IdEcriture As Long, ByVal ChampActif As Integer, Optional ByVal Grappe As Boolean = False)
        InitializeComponent()
        m_date = DateSaisie
        m_id = CInt(IdEcriture)
        m_champ = ChampActif
        m_grappe = Grappe
    End Sub

    ''' <summary>
    ''' Zones that SaisieRefusee checks before anything is written.
    ''' </summary>
    Private Function Zones() As Control()
        Return New Control() {cDAT, cLIB, cREF, cTIE, cACT, cCOE, cMTE, cAUT, cCPT, cCTP, cBQE}
    End Function

    Private Sub frmSaisieActes_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        InitialiserModele(ToolTip1, HelpProvider1, False, Nothing, Nothing)
        ChangerLook(Me, True, True, True)
        ChangerTaille(Me, False, False)
        CancelButton = CtrlExit1.btnExit
        ' In cluster mode the third party payer must be filled in. Reference and account are
        ' disabled because Afficher and AppliquerTiers fill them.
        If m_grappe Then
            ChangerTitre(Me, "", "Saisie en grappe des actes médicaux")
            cTIE.agObligatoire = True
            cREF.Enabled = False
            cCPT.Enabled = False
        Else
            ChangerTitre(Me)
        End If
        ' Optional zones are shown according to the parameters. A hidden zone still receives the
        ' value that Afficher gives it and is saved with it.
        cREF.Visible = iCompta.SaisieRef : lcREF.Visible = iCompta.SaisieRef
        cCOE.Visible = iCompta.SaisieCoeff : lcCOE.Visible = iCompta.SaisieCoeff
        cAUT.Visible = iCompta.SaisieDontAutre : lcAUT.Visible = iCompta.SaisieDontAutre

        ' noms du fichier des patients proposés à la frappe
        Dim Noms As New AutoCompleteStringCollection
        ' Offers the names of the patients not marked deleted, sorted by name. Enregistrer adds
        ' each new name it saves to the same list.
        For Each r As DataRow In OutilsBD.LireTable("select NOM from agfnom where SUPPRIME = False order by NOM", iUtilisateur.Base).Rows
            Noms.Add(DBnullDonneVide(r("NOM")))
        Next
        cLIB.Saisie.AutoCompleteCustomSource = Noms
        cLIB.Saisie.AutoCompleteSource = AutoCompleteSource.CustomSource
        cLIB.Saisie.AutoCompleteMode = AutoCompleteMode.SuggestAppend

        ' The row must be read before Afficher, which chooses between loading the row and
        ' proposing defaults according to m_ligne.
        If m_id <> 0 Then m_ligne = OutilsSaisie.LireEcriture(m_id)
        Afficher()
    End Sub

    Private Sub frmSaisieActes_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' Indexed by ChampActif. Amount, account and date appear twice, so 5 and 6 both focus
        ' cMTE, 8 and 9 cCPT, 12 and 13 cDAT.
        Dim Champs() As Control = {cLIB, cREF, cTIE, cACT, cCOE, cMTE, cMTE, cAUT, cCPT, cCPT, cCTP, cBQE, cDAT, cDAT}
        ' The requested zone is used only if it is in range, enabled and visible. For example, 1
        ' while the reference is hidden falls back to the default.
        If m_champ >= 0 AndAlso m_champ < Champs.Length AndAlso Champs(m_champ).Enabled AndAlso Champs(m_champ).Visible Then
            ActiveControl = Champs(m_champ)
        Else
            ' In cluster mode before the first save the cursor goes to the third party, because
            ' the cluster's payer is still to be chosen. Otherwise it goes to the patient name.
            ActiveControl = IIf(m_grappe And m_numeroGrappe = 0, cTIE, cLIB)
        End If
    End Sub

    ''' <summary>L'acte modifié, ou les valeurs proposées pour un nouvel acte.</summary>
    Private Sub Afficher()
        If m_ligne IsNot Nothing Then
            cDAT.agDateValue = m_ligne("DAT")
            cLIB.agValue = DBnullDonneVide(m_ligne("LIB"))
            cREF.agValue = DBnullDonneVide(m_ligne("REF"))
            cTIE.agValue = DBnullDonneVide(m_ligne("TIE"))
            cACT.agValue = DBnullDonneVide(m_ligne("ACT"))
            cCOE.agValue = CStr(DBnullDonneDoubleZero(m_ligne("COE")))
            cMTE.agValue = DBnullDonneDoubleZero(m_ligne("MTE"))
            cAUT.agValue = DBnullDonneDoubleZero(m_ligne("AUT"))
            cCPT.agValue = DBnullDonneVide(m_ligne("CPT"))
            cCTP.agValue = DBnullDonneVide(m_ligne("CTP"))
            cBQE.agValue = DBnullDonneVide(m_ligne("BQE"))
        Else
            cDAT.agDateValue = m_date
            cLIB.agValue = ""
            ' After the first cluster save the reference becomes "G" plus the number, so cluster
            ' 12 gives "G12".
            cREF.agValue = IIf(m_numeroGrappe = 0, "", "G" & m_numeroGrappe)
            ' en grappe, le tiers payant reste celui de la grappe
            If Not m_grappe Or m_numeroGrappe = 0 Then cTIE.agValue = iCompta.DefTP
            cACT.agValue = iCompta.DefActe
            cCOE.agValue = CStr(iCompta.DefCoef)
            cAUT.agValue = 0
            cCTP.agValue = iCompta.DefCompteTresorerie
            cBQE.agValue = ""
            ' Runs after the payer, treasury, act and coefficient defaults are set, because
            ' AppliquerTiers overrides treasury and account and AppliquerTarif computes the amount
            ' from act and coefficient.
            AppliquerTiers()
            AppliquerTarif()
            ' nom du patient lu dans le logiciel médical, si la liaison DDE est paramétrée
            If iUtilisateur.DDE_Applic <> "" And iUtilisateur.DDE_Applic <> "*" Then cLIB.agValue = Outils.DDE_LireLibelle()
        End If
        ' Once the cluster has a number, the payer is locked, so every act in it keeps the same
        ' third party.
        cTIE.Enabled = Not (m_grappe And m_numeroGrappe <> 0)
        ActiverCTP()
        ErrorProvider1.Clear()
        ' Clears the flag after the code has filled the zones, so these fills do not count as user
        ' changes.
        m_saisieEC = False
    End Sub

    ''' <summary>Un acte en tiers payant (ou une grappe) va en trésorerie 9 sur le compte des tiers payants ; sinon le compte des recettes.</summary>
    Private Sub AppliquerTiers()
        ' With a payer, or in cluster mode, treasury 9 and the payer account are forced. Otherwise
        ' the default treasury is restored only if the current one is 9 or empty, so a choice such
        ' as "6" is kept.
        If cTIE.agValue <> "" Or m_grappe Then
            cCTP.agValue = "9"
            cCPT.agValue = iCompta.DefCompteTP
        Else
            If cCTP.agValue = "9" Or cCTP.agValue = "" Then cCTP.agValue = iCompta.DefCompteTresorerie
            cCPT.agValue = iCompta.DefCompteRecette
        End If
        ActiverCTP()
    End Sub

    ''' <summary>
    ''' Treasury is locked while a payer is set or in cluster mode. The bank zone is enabled only
    ''' for treasury "6" and is emptied otherwise.
    ''' </summary>
    Private Sub ActiverCTP()
        cCTP.Enabled = Not (cTIE.agValue <> "" Or m_grappe)
        cBQE.Enabled = (cCTP.agValue = "6")
        If Not cBQE.Enabled Then cBQE.agValue = ""
    End Sub

    ''' <summary>Montant = tarif de l'acte (table des actes) x coefficient, quand l'acte a un tarif.</summary>
    Private Sub AppliquerTarif()
        ' Reads the act's price from agfsys under key ACT. A null price counts as 0, and 0 leaves
        ' the amount as it is.
        Dim Tarif As Double = DBnullDonneDoubleZero(OutilsSaisie.LireValeur("select MONTANT from agfsys where CLE = 'ACT' and CODE = ?", cACT.agValue))
        ' For example, a price of 25 with coefficient 1.5 gives 37.5, rounded to 2 decimals.
        If Tarif <> 0 Then cMTE.agValue = OutilsCompta.Arrondi(Tarif * Coefficient(), 2)
    End Sub

    Private Function Coefficient() As Double
        ' An empty or zero coefficient counts as 1, so the amount is then the plain price.
        Dim c As Double = VideDonneDoubleZero(TraiterSeparateurDecimal(cCOE.agValue))
        Return IIf(c = 0, 1, c)
    End Function

    Private Sub Zone_agSaisieTerminee(ByVal Ctrl As Control, ByVal Erreur As String, ByVal ValeurModifiee As Boolean) _
        Handles cDAT.agSaisieTerminee, cLIB.agSaisieTerminee, cREF.agSaisieTerminee, cTIE.agSaisieTerminee, cACT.agSaisieTerminee, cCOE.agSaisieTerminee,
                cMTE.agSaisieTerminee, cAUT.agSaisieTerminee, cCPT.agSaisieTerminee, cCTP.agSaisieTerminee, cBQE.agSaisieTerminee
        ' The error is shown or cleared even when the value is unchanged.
        OutilsEcran.Erreur(Erreur, ErrorProvider1.GetError(Ctrl), ErrorProvider1, Ctrl)
        If Not ValeurModifiee Then Exit Sub
        ' A change marks the screen as modified even if it is in error, but the dependent zones
        ' are recomputed only when there is no error.
        m_saisieEC = True
        If Erreur <> "" Then Exit Sub
        If Ctrl Is cTIE Then AppliquerTiers()
        If Ctrl Is cACT Or Ctrl Is cCOE Then AppliquerTarif()
        If Ctrl Is cCTP Then ActiverCTP()
    End Sub

    Private Function Enregistrer() As Boolean
        If OutilsSaisie.SaisieRefusee(Me, ErrorProvider1, Zones()) Then Return False
        Dim Nom As String = cLIB.agValue
        ' The patient is saved first. If that fails, the message is attached to the name zone and
        ' the act is not saved.
        Dim Err As String = OutilsSaisie.EnregistrerPatient(Nom)
        If Err <> "" Then
            MessageErreur("MsgAttention", Err, "", "", ErrorProvider1, cLIB)
            Return False
        End If
        Dim Ecr As New EcritureSaisie With {.Typ = "A", .Dat = cDAT.agDateValue, .Libelle = Nom, .Reference = cREF.agValue,
            .Tiers = cTIE.agValue, .Acte = cACT.agValue, .Coefficient = Coefficient(), .Montant = cMTE.agValue, .Autre = cAUT.agValue,
            .Compte = cCPT.agValue, .Tresorerie = cCTP.agValue, .Banque = cBQE.agValue}
        ' The edited act keeps its group flag.
        If m_ligne IsNot Nothing Then Ecr.Groupe = Not IsDBNull(m_ligne("GRP")) AndAlso CBool(m_ligne("GRP"))
        Dim msg As String = Ecr.Verifier()
        If msg <> "" Then
            MessageErreur("MsgAttention", "", "", msg, Nothing, Nothing)
            Return False
        End If
        Dim Id As Integer
        If m_grappe Then
            ' The cluster number is taken just before the first cluster save and is kept even if
            ' that save returns 0.
            If m_numeroGrappe = 0 Then m_numeroGrappe = OutilsSaisie.NumeroDeGrappeSuivant()
            Id = OutilsSaisie.EnregistrerActeGrappe(Ecr, m_numeroGrappe, cTIE.agValue)
        Else
            ' m_id is passed only when editing. 0 creates a new act.
            Id = Ecr.Enregistrer(IIf(m_ligne Is Nothing, 0, m_id))
        End If
        ' An ID of 0 means the save failed: the screen stays as it is and m_saisieEC is left set.
        If Id = 0 Then Return False
        If Not cLIB.Saisie.AutoCompleteCustomSource.Contains(Nom) Then cLIB.Saisie.AutoCompleteCustomSource.Add(Nom)
        m_dernierId = Id
        m_saisieEC = False
        Return True
    End Function

    Private Sub CtrlEnregistrerAnnuler1_agEnregistrerclick() Handles CtrlEnregistrerAnnuler1.agEnregistrerclick
        If Not Enregistrer() Then Exit Sub
        ' A new act keeps the screen open for the next one, while an edited act closes it.
        If m_ligne Is Nothing Then
            ' acte suivant, à la même date
            m_date = cDAT.agDateValue
            Afficher()
            ActiveControl = cLIB
        Else
            Close()
        End If
    End Sub

    Private Sub CtrlEnregistrerAnnuler1_agAnnulerclick() Handles CtrlEnregistrerAnnuler1.agAnnulerclick
        ' Cancel redisplays the zones. For a new act this proposes the defaults again, including
        ' the name read by DDE.
        Afficher()
        ActiveControl = cLIB
    End Sub

    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick
        ' Confirmation is asked only while there are unsaved changes.
        If m_saisieEC AndAlso Confirmer("", "Titre00005", "", "Msg000001", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        Close()
    End Sub

    Private Sub frmSaisieActes_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' Raised however the form closes, with 0 if nothing was saved.
        RaiseEvent agSaisieTerminee(m_dernierId)
    End Sub

    Private Sub frmSaisieActes_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        TraiterKeyDown(sender, e)
    End Sub

    Private Sub frmSaisieActes_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        TraiterKeyPress(sender, e)
    End Sub

    Private Sub frmSaisieActes_TooltipActivationChange(ByVal Etat As Boolean) Handles Me.agTooltipActivationChange
        ToolTip1.Active = Etat
    End Sub

End Class
