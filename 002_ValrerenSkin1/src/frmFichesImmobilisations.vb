Imports OleDb
Imports Valreren.Kernel

''' <summary>
''' Fiches d'immobilisations (AGFAMO) : création, modification et suppression (la fiche est marquée SUPPRIME), avec
''' les zones que lisent le tableau annuel des amortissements et Amortissements.CalculTableauAmortissement.
''' </summary>
Public Class frmFichesImmobilisations
    Inherits modTooltipAide

    ''' <summary>
    ''' Rows of the records not marked deleted, in NUM order. lstFiches holds one item per row in
    ''' the same order, so a list index is also a row index here.
    ''' </summary>
    Private m_fiches As DataTable

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub frmFichesImmobilisations_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        InitialiserModele(ToolTip1, HelpProvider1, False, Nothing, Nothing)
        OutilsEcran.ChangerLook(Me, True, True, True)
        OutilsEcran.ChangerTitre(Me)
        Me.CancelButton = CtrlExit1.btnExit
        cDAT.agMode = ctrlDate.eMode.ModeToutesAnnees
        cCES.agMode = ctrlDate.eMode.ModeToutesAnnees
        ' An empty choice means the first record, if any, is selected.
        ChargerFiches("")
    End Sub

    Private Sub frmFichesImmobilisations_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' A focused list or combo box keeps its own arrow-key handling; every other control goes
        ' through the shared handler.
        If Not TypeOf ActiveControl Is ListBox And Not TypeOf ActiveControl Is ComboBox Then OutilsEcran.TraiterKeyDown(sender, e)
    End Sub

    Private Sub frmFichesImmobilisations_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        OutilsEcran.TraiterKeyPress(sender, e)
    End Sub

#Region "Règles"

    ''' <summary>Le numéro de la prochaine fiche : le plus grand numéro, fiches supprimées comprises, plus un, sur 3 chiffres.</summary>
    Public Shared Function ProchainNumero() As String
        Dim n As Integer = 0
        For Each r As DataRow In OutilsBD.LireTable("select NUM from agfamo", Params.iUtilisateur.Base).Rows
            ' Val reads the leading digits and a null NUM counts as 0. Deleted records are still
            ' read, so their numbers stay reserved. Example: NUM values 001, 004 and 007 give 8,
            ' formatted as 008, and an empty table gives 001. Past 999 the format yields four
            ' digits.
            n = Math.Max(n, CInt(Val(OutilsConv.DBnullDonneVide(r("NUM")))))
        Next
        Return Format(n + 1, "000")
    End Function

    ''' <summary>
    ''' Enregistre une fiche : "" ou le message de refus. Num vide crée la fiche et reçoit son numéro. Désignation et
    ''' date d'acquisition obligatoires, prix positif, base amortissable entre 0 (= le prix) et le prix, pourcentage
    ''' professionnel de 0 à 100, durée d'au moins un an ; mode L (coefficient 1) ou D (coefficient supérieur à 1) ;
    ''' la cession ne précède pas l'acquisition et un prix de cession demande une date de cession.
    ''' </summary>
    Public Shared Function EnregistrerFiche(ByRef Num As String, ByVal Mat As String, ByVal Fou As String, ByVal Dat As Date, ByVal Pri As Double,
                                            ByVal Amo As Double, ByVal Pou As Double, ByVal Dur As Integer, ByVal Mode As String, ByVal Coe As Double,
                                            ByVal Ces As Date, ByVal Vte As Double) As String
        ' The designation is converted by String2StringSQL before the emptiness test, so the check
        ' applies to the text that will be stored; Nothing counts as empty.
        Mat = OutilsConv.String2StringSQL(If(Mat, ""), True)
        If Mat = "" Then Return "La désignation est obligatoire."
        If Dat = Nothing Then Return "La date d'acquisition est obligatoire."
        ' The price is checked after rounding to cents, so 0.004 rounds to 0 and is refused.
        If Math.Round(Pri, 2) <= 0 Then Return "Le prix d'acquisition doit être positif."
        ' A zero base means the whole price. With a price of 1200 and a base of 0, the base
        ' becomes 1200 before the range check.
        If Amo = 0 Then Amo = Pri
        If Amo < 0 Or Amo > Pri Then Return "La base amortissable doit être comprise entre 0 et le prix d'acquisition."
        If Pou < 0 Or Pou > 100 Then Return "Le pourcentage professionnel doit être compris entre 0 et 100."
        If Dur < 1 Then Return "La durée d'amortissement doit être d'au moins un an."
        ' Linear mode always stores a coefficient of 1, whatever was entered. Any mode other than
        ' L or D is refused, and D needs a coefficient above 1: 1.25 passes and 1 is refused.
        If Mode = "L" Then
            Coe = 1
        ElseIf Mode <> "D" Then
            Return "Le mode d'amortissement est L (linéaire) ou D (dégressif)."
        ElseIf Coe <= 1 Then
            Return "Le coefficient dégressif doit être supérieur à 1."
        End If
        ' Nothing stands for an empty date. A sale date is optional, but when given it may not
        ' precede the purchase date, and a positive sale price requires it.
        If Ces <> Nothing AndAlso Ces < Dat Then Return "La date de cession précède la date d'acquisition."
        If Vte < 0 Or (Vte > 0 And Ces = Nothing) Then Return "Un prix de cession demande une date de cession."

        ' Validation runs before any number is allocated, so a refused record uses none. On
        ' creation, Num receives the new number through ByRef so the caller can reselect the
        ' record.
        If If(Num, "") = "" Then Num = ProchainNumero()
        ' The adapter reads the row with this NUM, and the command builder derives the insert or
        ' update that da.Update runs, so the same code both creates and modifies.
        Dim da As New OleDbDataAdapter("select * from agfamo where NUM = ?", Params.iUtilisateur.Base)
        da.SelectCommand.Parameters.AddWithValue("?", Num)
        Dim cb As New OleDbCommandBuilder(da)
        Dim dt As New DataTable
        da.Fill(dt)
        Dim r As DataRow
        If dt.Rows.Count = 0 Then
            r = dt.NewRow
            r("NUM") = Num
            r("TYPE") = ""
            r("PMV") = 0
            ' A new record is ordered by the numeric value of its number, for example 8 for 008;
            ' TYPE, PMV and ANN start empty or zero.
            r("ORD") = CInt(Num)
            r("ANN") = 0
            r("SUPPRIME") = False
            dt.Rows.Add(r)
        Else
            r = dt.Rows(0)
        End If
        ' Texts are cut to 30 characters and amounts rounded to cents; MON1 to MON3 are written as
        ' "2" on every save.
        r("MAT") = Strings.Left(Mat, 30)
        r("FOU") = Strings.Left(OutilsConv.String2StringSQL(If(Fou, ""), True), 30)
        r("DAT") = Dat.Date
        r("PRI") = Math.Round(Pri, 2)
        r("MON1") = "2"
        r("AMO") = Math.Round(Amo, 2)
        r("MON2") = "2"
        r("POU") = Pou
        r("DUR") = Dur
        r("MOD6") = Mode
        r("COE") = Coe
        ' An empty sale date is stored as DBNull rather than as a date value.
        r("CES") = IIf(Ces = Nothing, DBNull.Value, Ces.Date)
        r("VTE") = Math.Round(Vte, 2)
        r("MON3") = "2"
        ' Database exceptions are not caught here; the save button reports them.
        da.Update(dt)
        Return ""
    End Function

    ''' <summary>Supprime une fiche : elle est marquée SUPPRIME et sort de la liste et des tableaux.</summary>
    Public Shared Sub SupprimerFiche(ByVal Num As String)
        ' No row is removed. The flag alone hides the record from ChargerFiches, and its number
        ' stays taken for ProchainNumero.
        Dim cmd As New OleDbCommand("update agfamo set SUPPRIME = ? where NUM = ?", Params.iUtilisateur.Base)
        cmd.Parameters.AddWithValue("?", True)
        cmd.Parameters.AddWithValue("?", Num)
        cmd.ExecuteNonQuery()
    End Sub

#End Region

#Region "Fiches"

    Private Sub ChargerFiches(ByVal NumChoisi As String)
        m_fiches = OutilsBD.LireTable("select * from agfamo where SUPPRIME = false order by NUM", Params.iUtilisateur.Base)
        lstFiches.Items.Clear()
        For Each r As DataRow In m_fiches.Rows
            lstFiches.Items.Add(r("NUM") & "  " & OutilsConv.DBnullDonneVide(r("MAT")))
            ' The saved record is reselected by its number, otherwise the first one. With an empty
            ' list the fields are cleared directly, because no selection exists to trigger
            ' AfficherFiche.
            If r("NUM") = NumChoisi Then lstFiches.SelectedIndex = lstFiches.Items.Count - 1
        Next
        If lstFiches.SelectedIndex < 0 And lstFiches.Items.Count > 0 Then lstFiches.SelectedIndex = 0
        If lstFiches.SelectedIndex < 0 Then AfficherFiche()
    End Sub

    Private Sub AfficherFiche() Handles lstFiches.SelectedIndexChanged
        ' No selection shows the defaults of a new record: 100 percent professional use, five
        ' years, the first mode and coefficient 1.
        If lstFiches.SelectedIndex < 0 Then
            lblNUM.Text = ""
            txtMAT.Text = ""
            txtFOU.Text = ""
            cDAT.agDateValue = Nothing
            cPRI.agValue = 0
            cAMO.agValue = 0
            cPOU.agValue = 100
            nudDUR.Value = 5
            cbMOD.SelectedIndex = 0
            cCOE.agValue = 1
            cCES.agDateValue = Nothing
            cVTE.agValue = 0
        Else
            Dim r As DataRow = m_fiches.Rows(lstFiches.SelectedIndex)
            lblNUM.Text = r("NUM")
            txtMAT.Text = OutilsConv.DBnullDonneVide(r("MAT"))
            txtFOU.Text = OutilsConv.DBnullDonneVide(r("FOU"))
            cDAT.agDateValue = OutilsConv.DBnullDonneDateZero(r("DAT"))
            cPRI.agValue = OutilsConv.DBnullDonneDoubleZero(r("PRI"))
            cAMO.agValue = OutilsConv.DBnullDonneDoubleZero(r("AMO"))
            cPOU.agValue = OutilsConv.DBnullDonneDoubleZero(r("POU"))
            ' The stored duration is clamped into the range of nudDUR, because setting Value
            ' outside Minimum and Maximum raises an exception.
            nudDUR.Value = Math.Max(nudDUR.Minimum, Math.Min(nudDUR.Maximum, OutilsConv.DBnullDonneDoubleZero(r("DUR"))))
            ' Index 1 for mode D, 0 for anything else, including an empty value.
            cbMOD.SelectedIndex = IIf(OutilsConv.DBnullDonneVide(r("MOD6")) = "D", 1, 0)
            cCOE.agValue = OutilsConv.DBnullDonneDoubleZero(r("COE"))
            ' A null sale date becomes Nothing, the empty date of the control.
            cCES.agDateValue = IIf(IsDBNull(r("CES")), Nothing, r("CES"))
            cVTE.agValue = OutilsConv.DBnullDonneDoubleZero(r("VTE"))
        End If
    End Sub

    Private Sub cBoutons_agBouton1Click() Handles cBoutons.agBouton1Click
        ' Clearing the selection empties the fields and lblNUM, so the next save creates a new
        ' record.
        lstFiches.SelectedIndex = -1
        AfficherFiche()
        Me.ActiveControl = txtMAT
    End Sub

    Private Sub cBoutons_agBouton2Click() Handles cBoutons.agBouton2Click
        ' Focus leaves any control being edited before its value is read.
        Me.ActiveControl = txtMAT
        Dim num As String = lblNUM.Text
        Dim msg As String = ""
        Try
            ' The mode is the first letter of the combo text, which EnregistrerFiche accepts only
            ' as L or D.
            msg = EnregistrerFiche(num, txtMAT.Text, txtFOU.Text, cDAT.agDateValue, cPRI.agValue, cAMO.agValue, cPOU.agValue, nudDUR.Value,
                                   Strings.Left(cbMOD.Text, 1), cCOE.agValue, cCES.agDateValue, cVTE.agValue)
        Catch ex As Exception
            Outils.AfficherException(ex, "", "")
            Exit Sub
        End Try
        ' A refusal keeps the entered values on screen; success reloads the list and reselects the
        ' saved record by its number.
        If msg <> "" Then
            SignalerErreur(msg)
        Else
            ChargerFiches(num)
        End If
    End Sub

    Private Sub cBoutons_agBouton3Click() Handles cBoutons.agBouton3Click
        If lstFiches.SelectedIndex < 0 Then Exit Sub
        If OutilsEcran.Confirmer("", "Titre00008", "Voulez-vous supprimer la fiche d'immobilisation " & lstFiches.SelectedItem & " ?", "") = MsgBoxResult.Yes Then
            ' The number comes from lblNUM, which AfficherFiche filled from the selected row.
            SupprimerFiche(lblNUM.Text)
            ChargerFiches("")
        End If
    End Sub

    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick
        Me.Close()
    End Sub

#End Region

End Class
