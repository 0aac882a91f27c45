' Records the year-end depreciation entries for one fiscal year. The constructor takes the year
' and the two amounts, fills the placeholders in three labels and hides the line of any amount
' that is zero. Clicking cGenerer first checks a limit and that both configured accounts are set.
' For each nonzero amount it then looks for a matching entry, first in table agfbro and then in
' agfecr, through RechercherEcriture. If no entry is found, or if the user confirms after a
' different amount is found, CreerEcriture inserts a row into agfbro dated 31 December of that
' year.
Option Explicit On
Option Strict On

Imports Valreren.Kernel

Public Class frmGenerationEcrituresAmortissement
    Inherits modTooltipAide

    ''' <summary>
    ''' These three fields are set only in the constructor and are read later by cGenerer_agClick,
    ''' so the amounts used at generation time are the ones shown in the labels.
    ''' </summary>
    Private m_exercice As Integer
    Private m_MtDotation As Double
    Private m_MtReintegration As Double

    Public Sub New(ByVal Exercice As Integer, ByVal MtDotation As Double, ByVal MtReintegration As Double)
        ' Cet appel est nécessaire pour le Concepteur Windows Form.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel à InitialiseComponent().

        m_exercice = Exercice
        m_MtDotation = MtDotation
        m_MtReintegration = MtReintegration
        ' Each label holds placeholders such as %ANNEE, %DOT and %MONNAIE that are replaced by the
        ' real values, so the designer text must keep those exact tokens.
        lbl1.Text = lbl1.Text.Replace("%ANNEE", CType(Exercice, String))

        lbl2.Text = lbl2.Text.Replace("%DOT", Params.iCompta.DefAmortDotation)
        lbl2.Text = lbl2.Text.Replace("%MTDOT", OutilsConv.MontantPourAffichage(MtDotation))
        lbl2.Text = lbl2.Text.Replace("%MONNAIE", "€")

        lbl3.Text = lbl3.Text.Replace("%REINT", Params.iCompta.DefAmortReinteg)
        lbl3.Text = lbl3.Text.Replace("%MTREINT", OutilsConv.MontantPourAffichage(MtReintegration))
        lbl3.Text = lbl3.Text.Replace("%MONNAIE", "€")

        ' With no dotation, lbl2 is hidden and lbl3 takes its position so no blank line is left. A
        ' zero reintegration only hides lbl3, because nothing sits below it.
        If m_MtDotation = 0 Then
            lbl2.Visible = False
            lbl3.Top = lbl2.Top
        End If
        If m_MtReintegration = 0 Then
            lbl3.Visible = False
        End If

    End Sub

    Private Sub frmGenerationEcrituresAmortissement_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitialiserModele(ToolTip1, HelpProvider1, False, Nothing, Nothing)
        OutilsEcran.ChangerLook(Me, True, True, True)
        OutilsEcran.ChangerTaille(Me, False, False)
        ' Setting CancelButton makes the Escape key trigger the exit control's button.
        Me.CancelButton = CtrlExit1.btnExit
        OutilsEcran.ChangerTitre(Me, Me.Text, "")
    End Sub

    Private Sub frmGenerationEcrituresAmortissement_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        OutilsEcran.TraiterKeyDown(sender, e)
    End Sub

    Private Sub frmGenerationEcrituresAmortissement_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        OutilsEcran.TraiterKeyPress(sender, e)
    End Sub

    ''' <summary>
    ''' One activation state drives the form's tooltips and those of both child controls together.
    ''' </summary>
    Private Sub frmGenerationEcrituresAmortissement_agTooltipActivationChange(ByVal Etat As Boolean) Handles Me.agTooltipActivationChange
        cGenerer.ToolTip1.Active = Etat
        CtrlExit1.ToolTip1.Active = Etat
        ToolTip1.Active = Etat
    End Sub

    Private Sub cGenerer_agClick() Handles cGenerer.agClick
        Dim typ() As String
        Dim rub() As String
        Dim ctp() As String
        Dim ref() As String
        Dim [lib]() As String
        Dim mte() As Double
        Dim cpte() As String
        Dim dateImputation As Date

        ' Generation stops silently here when VerifierLimite returns True for the
        ' entries-per-period limit.
        If Protection.VerifierLimite(Protection.eTypeLimite.ecrituresDansPeriode, "Err00082") = True Then Exit Sub

        ' Both accounts are required even when one of the amounts is zero and will not be
        ' generated.
        If Params.iCompta.DefAmortDotation = "" Or (Params.iCompta.DefAmortDotation Is Nothing) Then
            MsgBox("Le compte de dotation aux amortissements n'est pas défini. Génération impossible")
            Exit Sub
        End If

        If Params.iCompta.DefAmortReinteg = "" Then
            MsgBox("Le compte de réintégration sur amortissements n'est pas défini. Génération impossible")
            Exit Sub
        End If

        ' These are parallel two-slot arrays: index 0 describes the dotation entry and index 1 the
        ' reintegration entry, and the loop below walks them together by Pos.
        ReDim [lib](1)
        ReDim mte(1)
        ReDim cpte(1)
        ReDim rub(1)
        ReDim ctp(1)
        ReDim typ(1)
        ReDim ref(1)
        [lib](0) = Ressources.LireChaine("Lib00109", False)
        [lib](1) = Ressources.LireChaine("Lib00110", False)
        mte(0) = m_MtDotation
        mte(1) = m_MtReintegration
        cpte(0) = Params.iCompta.DefAmortDotation
        cpte(1) = Params.iCompta.DefAmortReinteg
        rub(0) = "41"
        rub(1) = "36"
        ctp(0) = "9"
        ctp(1) = "9"
        typ(0) = "D"
        typ(1) = "R"
        ' For example, exercice 2023 gives the reference "AMO2023" for both entries.
        ref(0) = "AMO" + Format(m_exercice, "####")
        ref(1) = "AMO" + Format(m_exercice, "####")
        ' Every entry is searched and created at 31 December of the fiscal year.
        dateImputation = New Date(m_exercice, 12, 31)

        Dim Mt As Double
        Dim Pos As Integer
        Dim ExistanteMais_ As String

        ExistanteMais_ = ""

        For Pos = 0 To 1
            ' A zero amount is skipped, so nothing is searched or created for a line that the
            ' constructor hid.
            If mte(Pos) <> 0 Then
                ' The search passes pct 100.0 and the same rub, ctp, lib, typ and account that
                ' CreerEcriture writes, so an entry generated earlier is recognised here.
                Mt = RechercherEcriture("agfbro", rub(Pos), ctp(Pos), [lib](Pos), typ(Pos), cpte(Pos), 100.0, dateImputation)
                ' Double.MinValue is the "not found" signal from RechercherEcriture, so only a
                ' miss in agfbro leads to the search in agfecr.
                If Mt = Double.MinValue Then
                    Mt = RechercherEcriture("agfecr", rub(Pos), ctp(Pos), [lib](Pos), typ(Pos), cpte(Pos), 100.0, dateImputation)
                    If Mt = Double.MinValue Then
                        'Absente
                        If CreerEcriture("agfbro", dateImputation, rub(Pos), ctp(Pos), mte(Pos), 100.0, [lib](Pos), typ(Pos), cpte(Pos), ref(Pos)) Then
                            OutilsEcran.MessageInformation("Titre00116", "", "", [lib](Pos) + Ressources.LireChaine("Msg000077", False).Replace("%DATE", "31/12/" + CType(m_exercice, String)))
                        End If
                    Else
                        'Variante
                        If Mt = mte(Pos) Then
                            ' The same amount already exists in agfecr, so the user is only
                            ' informed and nothing is written.
                            OutilsEcran.MessageInformation("Titre00116", "", "", [lib](Pos) + Ressources.LireChaine("Msg000078", False))
                        Else
                            ' A different amount exists in agfecr. For example, 1200 is stored
                            ' while 1500 is computed. If the user answers Yes, a new agfbro row of
                            ' 1500 is added and the existing entry is left unchanged.
                            ExistanteMais_ = Ressources.LireChaine("Msg000079", False).Replace("%LIB", [lib](Pos).ToLower)
                            If OutilsEcran.Confirmer("", "MsgAttention", "", ExistanteMais_, MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                If CreerEcriture("agfbro", dateImputation, rub(Pos), ctp(Pos), mte(Pos), 100.0, [lib](Pos), typ(Pos), cpte(Pos), ref(Pos)) Then
                                    OutilsEcran.MessageInformation("Titre00116", "", "", [lib](Pos) + Ressources.LireChaine("Msg000077", False).Replace("%DATE", "31/12/" + CType(m_exercice, String)))
                                End If
                            End If
                        End If
                    End If
                Else
                    'Existante d'apres brouillard
                    If Mt = mte(Pos) Then
                        ' The same amount is already in agfbro, so only an information message is
                        ' shown.
                        OutilsEcran.MessageInformation("Titre00116", "", "", [lib](Pos) + Ressources.LireChaine("Msg000080", False))
                    Else
                        ' This is the same confirmation flow as for agfecr, using message
                        ' Msg000081 for an entry found in agfbro.
                        ExistanteMais_ = Ressources.LireChaine("Msg000081", False).Replace("%LIB", [lib](Pos).ToLower)
                        If OutilsEcran.Confirmer("", "MsgAttention", "", ExistanteMais_, MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            If CreerEcriture("agfbro", dateImputation, rub(Pos), ctp(Pos), mte(Pos), 100.0, [lib](Pos), typ(Pos), cpte(Pos), ref(Pos)) Then
                                OutilsEcran.MessageInformation("Titre00116", "", "", [lib](Pos) + Ressources.LireChaine("Msg000077", False).Replace("%DATE", "31/12/" + CType(m_exercice, String)))
                            End If
                        End If
                    End If
                End If
            End If
        Next
        ' The form closes once the loop ends, whatever the outcome. The early exits above leave it
        ' open.
        Me.Close()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Returns the MTE of the row that LireLigne finds for these criteria, or Double.MinValue when
    ''' no row comes back.
    ''' </summary>
    Private Function RechercherEcriture(ByVal table As String, ByVal rub As String, ByVal ctp As String, ByVal libelle As String, ByVal typ As String, ByVal cpt As String, ByVal pct As Double, ByVal dat As Date) As Double
        Dim ligne As DataRow
        Dim requete As String

        ' Single quotes in text values are doubled before concatenation. The fixed filters coe=1
        ' and mon='2' match the values CreerEcriture stores.
        requete = "select * from " + table + " where dat=" + OutilsConv.Date2DateSQL(dat) + " and rub='" + Replace(rub, "'", "''") + "' and ctp='" + Replace(ctp, "'", "''") + "' and lib='" + Replace(libelle, "'", "''") + "' and typ='" + Replace(typ, "'", "''") + "' and cpt='" + Replace(cpt, "'", "''") + "' and pct=" & pct & " and coe=1 and mon='2'"
        ligne = OutilsBD.LireLigne(requete, Params.iUtilisateur.Base, Nothing)
        If ligne Is Nothing Then
            Return Double.MinValue
        Else
            Return CDbl(ligne("MTE"))
        End If
    End Function

    ''' <summary>
    ''' Returns True once the row is saved. Any exception is shown to the user, and the function
    ''' then returns False, so callers only show the success message on True.
    ''' </summary>
    Private Function CreerEcriture(ByVal table As String, ByVal dat As DateTime, ByVal rub As String, ByVal ctp As String, ByVal mte As Double, ByVal pct As Double, ByVal libelle As String, ByVal typ As String, ByVal cpt As String, ByVal ref As String) As Boolean
        '-------------------------------------------------------------------------
        ' Creer une ecriture dans le brouillard
        ' 1/ Entree des variables
        ' 2/ Chargement de la table avec le schema de la table
        ' 3/ Creation d'une ligne sur la base des variables
        ' 4/ Sauvegarde de la table via la clause Update du DataAdapter
        '-------------------------------------------------------------------------

        Dim AdaptateurCourant As OleDb.OleDbDataAdapter
        Dim MyCB As OleDb.OleDbCommandBuilder
        Dim DS As DataTable
        Dim newrow As DataRow

        Try
            ' The id < 0 filter gives Fill the table's column layout. The new row is the only one
            ' in the Added state, so Update inserts just that row.
            AdaptateurCourant = New OleDb.OleDbDataAdapter("select * from " & table & " where id < 0", Params.iUtilisateur.Base)
            ' The command builder derives the INSERT command from the select, which is why the
            ' select must name a single table.
            MyCB = New OleDb.OleDbCommandBuilder(AdaptateurCourant)
            DS = New DataTable
            AdaptateurCourant.Fill(DS)

            ' Creation de la ligne et affectations des champs modifiables à l'utilisateur
            ' les autres sont affectés dans le corps du programme
            newrow = DS.NewRow
            newrow.Item("DAT") = dat
            newrow.Item("RUB") = rub
            newrow.Item("CTP") = ctp
            newrow.Item("MTE") = mte
            newrow.Item("PCT") = pct
            newrow.Item("LIB") = libelle
            newrow.Item("REF") = ref
            newrow.Item("TYP") = typ
            ' Columns the user does not choose get fixed defaults, and coe and mon must stay in
            ' step with the filter in RechercherEcriture.
            newrow.Item("ACT") = ""
            newrow.Item("AUT") = 0
            newrow.Item("CPT") = cpt
            newrow.Item("TIE") = ""
            newrow.Item("COE") = 1
            newrow.Item("FLA") = ""
            newrow.Item("BQE") = ""
            newrow.Item("GRP") = False
            newrow.Item("PNT") = ""
            newrow.Item("ENC") = DBNull.Value
            newrow.Item("MON") = "2"
            newrow.Item("RLV") = DBNull.Value

            DS.Rows.Add(newrow)

            ' Update sends the added row through the generated INSERT on the connection from
            ' Params.iUtilisateur.Base.
            AdaptateurCourant.Update(DS)

            Return True

        Catch ex As Exception
            Outils.AfficherException(ex, "", "")
            Return False

        End Try
    End Function

    Private Sub cGenerer_Load(sender As Object, e As EventArgs) Handles cGenerer.Load

    End Sub
End Class
