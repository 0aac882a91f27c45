Imports OleDb
Imports Valreren.Kernel

''' <summary>
''' Fiches des véhicules et, depuis le menu Saisie, frais kilométriques. Une fiche est une ligne de la table des
''' paramètres agfsys de clé 'VEH' (CODE = nom du véhicule, VALEUR = puissance fiscale, MONTANT = tarif au kilomètre
''' du barème, TEXTE = compte des frais) ; les kilomètres parcourus deviennent une dépense du brouillard sur ce
''' compte, au montant kilomètres x tarif.
''' </summary>
Public Class Frmsaisievehicules
    Inherits modTooltipAide

    Public Enum eMODE
        DepuisMenutable
        Depuismenusaisie
    End Enum

    Private m_mode As eMODE
    Private m_vehicules As DataTable

    Public Sub New(ByVal Mode As eMODE)
        MyBase.New()
        InitializeComponent()
        m_mode = Mode
    End Sub

    Private Sub Frmsaisievehicules_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        InitialiserModele(ToolTip1, HelpProvider1, False, Nothing, Nothing)
        OutilsEcran.ChangerLook(Me, True, True, True)
        OutilsEcran.ChangerTitre(Me)
        Me.CancelButton = CtrlExit1.btnExit
        cCPT.agSelection = "TYP = 'DEP'"
        cCPT.agValue = PremierCompteDeRubrique("23")
        ' Les frais kilométriques ne sont pas un paiement : compte de trésorerie 9, opérations diverses.
        cCTP.agValue = "9"
        ' Depuis le menu Tables, seulement les fiches.
        If m_mode = eMODE.DepuisMenutable Then
            grpFrais.Visible = False
            Me.Height -= grpFrais.Height + 8
            CtrlExit1.Top = grpFrais.Top
        End If
        ChargerVehicules("")
    End Sub

    Private Sub Frmsaisievehicules_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If Not TypeOf ActiveControl Is ListBox Then OutilsEcran.TraiterKeyDown(sender, e)
    End Sub

    Private Sub Frmsaisievehicules_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        OutilsEcran.TraiterKeyPress(sender, e)
    End Sub

#Region "Règles"

    ''' <summary>Les fiches des véhicules (CODE, VALEUR, MONTANT, TEXTE), par nom.</summary>
    Public Shared Function LireVehicules() As DataTable
        Return OutilsBD.LireTable("select CODE, VALEUR, MONTANT, TEXTE from agfsys where CLE = 'VEH' order by CODE", Params.iUtilisateur.Base)
    End Function

    ''' <summary>
    ''' Crée ou met à jour la fiche du véhicule Nom : "" ou le message de refus. Le nom est obligatoire, la puissance
    ''' et le tarif positifs, le compte est un compte de dépenses de la nomenclature.
    ''' </summary>
    Public Shared Function EnregistrerVehicule(ByVal Nom As String, ByVal Puissance As Integer, ByVal Tarif As Double, ByVal Compte As String) As String
        Nom = OutilsConv.String2StringSQL(If(Nom, ""))
        If Nom = "" Then Return "Le nom du véhicule est obligatoire."
        If Puissance <= 0 Then Return "La puissance fiscale doit être positive."
        If Math.Round(Tarif, 3) <= 0 Then Return "Le tarif au kilomètre doit être positif."
        Dim plc As DataRow = LireCompteNomenclature(Compte)
        If plc Is Nothing OrElse OutilsConv.DBnullDonneVide(plc("TYP")) <> "DEP" Then Return "Le compte des frais doit être un compte de dépenses de la nomenclature."
        Params.SauverParametre(Params.iUtilisateur.Base, "agfsys", "VEH", Nom, Puissance, Math.Round(Tarif, 3), "2", Compte, "Véhicule")
        Return ""
    End Function

    Public Shared Sub SupprimerVehicule(ByVal Nom As String)
        Dim cmd As New OleDbCommand("delete from agfsys where CLE = 'VEH' and CODE = ?", Params.iUtilisateur.Base)
        cmd.Parameters.AddWithValue("?", Nom)
        cmd.ExecuteNonQuery()
    End Sub

    Public Shared Function CalculerFraisKilometriques(ByVal Kilometres As Double, ByVal Tarif As Double) As Double
        Return Math.Round(Kilometres * Tarif, 2)
    End Function

    ''' <summary>
    ''' Crée la dépense des kilomètres parcourus avec le véhicule Nom : montant kilomètres x tarif de la fiche, sur le
    ''' compte de la fiche. "" ou le message de refus.
    ''' </summary>
    Public Shared Function EnregistrerFraisKilometriques(ByVal Nom As String, ByVal Dat As Date, ByVal Kilometres As Integer, ByVal CompteTresorerie As String) As String
        Dim v() As DataRow = LireVehicules().Select("CODE = '" & If(Nom, "").Replace("'", "''") & "'")
        If v.Length = 0 Then Return "Choisissez un véhicule enregistré."
        If Kilometres <= 0 Then Return "Le nombre de kilomètres doit être positif."
        Dim Montant As Double = CalculerFraisKilometriques(Kilometres, v(0)("MONTANT"))
        Dim msg As String = ControlerEcriture(Dat, v(0)("TEXTE"), CompteTresorerie, Montant)
        If msg <> "" Then Return msg
        CreerEcritureBrouillard(Dat, v(0)("TEXTE"), CompteTresorerie, Montant, "Frais km " & v(0)("CODE") & " (" & Kilometres & " km)", "KM")
        Return ""
    End Function

#End Region

#Region "Fiches"

    Private Sub ChargerVehicules(ByVal Selection As String)
        m_vehicules = LireVehicules()
        lstVehicules.Items.Clear()
        For Each r As DataRow In m_vehicules.Rows
            lstVehicules.Items.Add(r("CODE"))
        Next
        lstVehicules.SelectedItem = IIf(Selection = "", Nothing, Selection)
        If lstVehicules.SelectedIndex < 0 And lstVehicules.Items.Count > 0 Then lstVehicules.SelectedIndex = 0
        If lstVehicules.Items.Count = 0 Then AfficherVehicule()
    End Sub

    Private Sub AfficherVehicule() Handles lstVehicules.SelectedIndexChanged
        If lstVehicules.SelectedIndex < 0 Then
            txtNOM.Text = ""
            nudCV.Value = 5
            cTAUX.agValue = 0
        Else
            Dim r As DataRow = m_vehicules.Rows(lstVehicules.SelectedIndex)
            txtNOM.Text = r("CODE")
            nudCV.Value = Math.Max(nudCV.Minimum, Math.Min(nudCV.Maximum, OutilsConv.DBnullDonneZero(r("VALEUR"))))
            cTAUX.agValue = OutilsConv.DBnullDonneDoubleZero(r("MONTANT"))
            cCPT.agValue = OutilsConv.DBnullDonneVide(r("TEXTE"))
        End If
        AfficherMontant()
    End Sub

    Private Sub cFiche_agBouton2Click() Handles cFiche.agBouton2Click
        Me.ActiveControl = txtNOM
        Dim msg As String = EnregistrerVehicule(txtNOM.Text, nudCV.Value, cTAUX.agValue, cCPT.agValue)
        If msg <> "" Then
            SignalerErreur(msg)
        Else
            ChargerVehicules(OutilsConv.String2StringSQL(txtNOM.Text))
        End If
    End Sub

    Private Sub cFiche_agBouton3Click() Handles cFiche.agBouton3Click
        If lstVehicules.SelectedIndex < 0 Then Exit Sub
        Dim nom As String = lstVehicules.SelectedItem
        If OutilsEcran.Confirmer("", "Titre00008", "Voulez-vous supprimer la fiche du véhicule " & nom & " ?", "") = MsgBoxResult.Yes Then
            SupprimerVehicule(nom)
            ChargerVehicules("")
        End If
    End Sub

    Private Sub cFiche_agBouton1Click() Handles cFiche.agBouton1Click
        lstVehicules.SelectedIndex = -1
        AfficherVehicule()
        Me.ActiveControl = txtNOM
    End Sub

#End Region

#Region "Frais kilométriques"

    Private Sub AfficherMontant() Handles nudKM.ValueChanged
        Dim tarif As Double = 0
        If lstVehicules.SelectedIndex >= 0 Then tarif = OutilsConv.DBnullDonneDoubleZero(m_vehicules.Rows(lstVehicules.SelectedIndex)("MONTANT"))
        lblMontant.Text = "Montant : " & OutilsConv.MontantPourAffichage(CalculerFraisKilometriques(nudKM.Value, tarif)) & " €"
    End Sub

    Private Sub cGenerer_agClick() Handles cGenerer.agClick
        Me.ActiveControl = nudKM
        If Protection.VerifierLimite(Protection.eTypeLimite.Emprunts, "Err00082") Then Exit Sub
        Dim msg As String = ""
        Try
            msg = EnregistrerFraisKilometriques(CStr(lstVehicules.SelectedItem), cDAT.agDateValue, nudKM.Value, cCTP.agValue)
        Catch ex As Exception
            Outils.AfficherException(ex, "", "")
            Exit Sub
        End Try
        If msg <> "" Then
            SignalerErreur(msg)
        Else
            OutilsEcran.MessageInformation("Titre00080", "", "", "Les frais kilométriques sont enregistrés dans le brouillard des dépenses.")
            nudKM.Value = 0
        End If
    End Sub

#End Region

    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick
        Me.Close()
    End Sub

End Class
