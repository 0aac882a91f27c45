Imports OleDb
Imports Valreren.Kernel

''' <summary>
''' Frais de repas de l'exercice. Chaque repas pris pour l'activité est une dépense du brouillard sur le compte des
''' repas, à 0 % professionnel ; en fin d'exercice, frmgenerationfraisrepas calcule la part déductible de ces repas
''' et la passe du compte des repas (0 %) au compte de la part déductible (100 %). Les deux comptes choisis sont
''' gardés dans les paramètres de l'utilisateur (agfsys6, VAF/REPAS0 et VAF/REPAS100).
''' </summary>
Public Class Frmsaisiefraisrepas
    Inherits modTooltipAide

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub Frmsaisiefraisrepas_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        InitialiserModele(ToolTip1, HelpProvider1, False, Nothing, Nothing)
        OutilsEcran.ChangerLook(Me, True, True, True)
        OutilsEcran.ChangerTitre(Me)
        Me.CancelButton = CtrlExit1.btnExit
        lblExercice.Text = "Exercice " & Params.iUtilisateur.ExerciceEC
        cCPTREPAS.agSelection = "TYP = 'DEP'"
        cCPTDEDUCTIBLE.agSelection = "TYP = 'DEP'"
        cCPTREPAS.agValue = OutilsConv.DBnullDonneVide(Params.LireParametre(Params.iUtilisateur.Base, "agfsys6", "VAF", "REPAS0", Params.TypeParametre.Texte))
        cCPTDEDUCTIBLE.agValue = OutilsConv.DBnullDonneVide(Params.LireParametre(Params.iUtilisateur.Base, "agfsys6", "VAF", "REPAS100", Params.TypeParametre.Texte))
        cCTP.agValue = Params.iCompta.DefCompteTresorerie
        AfficherCumul()
    End Sub

    Private Sub Frmsaisiefraisrepas_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        OutilsEcran.TraiterKeyDown(sender, e)
    End Sub

    Private Sub Frmsaisiefraisrepas_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        OutilsEcran.TraiterKeyPress(sender, e)
    End Sub

#Region "Règles"

    ''' <summary>
    ''' Les deux comptes des frais de repas : "" ou le message de refus. Ce sont deux comptes de dépenses distincts de
    ''' la nomenclature, aux codes numériques (frmgenerationfraisrepas les lit comme des nombres).
    ''' </summary>
    Public Shared Function ControlerComptesRepas(ByVal CompteRepas As String, ByVal CompteDeductible As String) As String
        For Each c As String In New String() {CompteRepas, CompteDeductible}
            Dim plc As DataRow = LireCompteNomenclature(c)
            If plc Is Nothing OrElse OutilsConv.DBnullDonneVide(plc("TYP")) <> "DEP" Then Return "Choisissez deux comptes de dépenses de la nomenclature."
            If Not IsNumeric(c) Then Return "Le compte " & c & " doit être numérique."
        Next
        If CompteRepas = CompteDeductible Then Return "Le compte des repas et celui de la part déductible doivent être différents."
        Return ""
    End Function

    ''' <summary>
    ''' Enregistre un repas : une dépense du brouillard sur le compte des repas, à 0 % professionnel. "" ou le message
    ''' de refus.
    ''' </summary>
    Public Shared Function EnregistrerRepas(ByVal Dat As Date, ByVal Montant As Double, ByVal CompteTresorerie As String, ByVal Libelle As String,
                                            ByVal CompteRepas As String, ByVal CompteDeductible As String) As String
        Dim msg As String = ControlerComptesRepas(CompteRepas, CompteDeductible)
        If msg = "" Then msg = ControlerEcriture(Dat, CompteRepas, CompteTresorerie, Montant)
        If msg = "" And If(Libelle, "").Trim = "" Then msg = "Le libellé est obligatoire."
        If msg <> "" Then Return msg
        CreerEcritureBrouillard(Dat, CompteRepas, CompteTresorerie, Montant, Libelle, "", 0)
        Params.SauverParametre(Params.iUtilisateur.Base, "agfsys6", "VAF", "REPAS0", , , , CompteRepas, "Compte des frais de repas")
        Params.SauverParametre(Params.iUtilisateur.Base, "agfsys6", "VAF", "REPAS100", , , , CompteDeductible, "Compte de la part déductible des repas")
        Return ""
    End Function

    ''' <summary>Nombre et total des repas de l'exercice (brouillard et écritures validées) sur le compte des repas.</summary>
    Public Shared Function CumulRepas(ByVal CompteRepas As String, ByRef Total As Double) As Integer
        Dim n As Integer = 0
        Total = 0
        For Each table As String In New String() {"agfbro", "agfecr"}
            Dim da As New OleDbDataAdapter("select MTE from " & table & " where TYP = 'D' and CPT = ? and MTE > 0 and DAT >= ? and DAT <= ?", Params.iUtilisateur.Base)
            da.SelectCommand.Parameters.AddWithValue("?", If(CompteRepas, ""))
            da.SelectCommand.Parameters.AddWithValue("?", New Date(Params.iUtilisateur.ExerciceEC, 1, 1))
            da.SelectCommand.Parameters.AddWithValue("?", New Date(Params.iUtilisateur.ExerciceEC, 12, 31))
            Dim dt As New DataTable
            da.Fill(dt)
            For Each r As DataRow In dt.Rows
                n += 1
                Total += r("MTE")
            Next
        Next
        Return n
    End Function

#End Region

    Private Sub AfficherCumul() Handles cCPTREPAS.agSaisieTerminee
        Dim total As Double
        Dim n As Integer = CumulRepas(cCPTREPAS.agValue, total)
        lblCumul.Text = "Repas de l'exercice sur ce compte : " & n & ", pour " & OutilsConv.MontantPourAffichage(total) & " €"
    End Sub

    Private Sub cAjouter_agClick() Handles cAjouter.agClick
        Me.ActiveControl = txtLIB
        Dim msg As String = ""
        Try
            msg = EnregistrerRepas(cDAT.agDateValue, cMTE.agValue, cCTP.agValue, txtLIB.Text, cCPTREPAS.agValue, cCPTDEDUCTIBLE.agValue)
        Catch ex As Exception
            Outils.AfficherException(ex, "", "")
            Exit Sub
        End Try
        If msg <> "" Then
            SignalerErreur(msg)
        Else
            cMTE.agValue = 0
            AfficherCumul()
            Me.ActiveControl = cDAT
        End If
    End Sub

    ''' <summary>Calcul de la part déductible des repas de l'exercice et génération de ses écritures au 31/12.</summary>
    Private Sub cGenerer_agClick() Handles cGenerer.agClick
        Me.ActiveControl = txtLIB
        Dim msg As String = ControlerComptesRepas(cCPTREPAS.agValue, cCPTDEDUCTIBLE.agValue)
        If msg <> "" Then
            SignalerErreur(msg)
            Exit Sub
        End If
        ' les écritures générées au 31 décembre sortent de la période de démonstration
        If Protection.VerifierLimite(Protection.eTypeLimite.ecrituresDansPeriode, "Err00082") Then Exit Sub
        Dim frm As New frmgenerationfraisrepas(Params.iUtilisateur.ExerciceEC, cCPTREPAS.agValue, cCPTDEDUCTIBLE.agValue)
        frm.ShowDialog()
        frm.Dispose()
        AfficherCumul()
    End Sub

    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick
        Me.Close()
    End Sub

End Class
