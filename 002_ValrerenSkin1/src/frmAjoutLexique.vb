Imports OleDb
Imports Valreren.Kernel
Public Class frmAjoutLexique
    Inherits modTooltipAide

    '==================================================================================================================
    '   Classe permettant de crée des entrées dans la table des noms.
    '==================================================================================================================
#Region "Déclaration des constantes et variables propres à cet écran de saisie"
    Dim m_nomInitial As String = ""
#End Region
#Region "Gestion de la fenêtre et de ses contrôles"
    Public Sub New(Optional ByVal NomInitial As String = "")
        ' Cet appel est requis par le Concepteur Windows Form.
        InitializeComponent()
        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        m_nomInitial = NomInitial
    End Sub
    Private Sub frmAjoutLexique_agTooltipActivationChange(Etat As Boolean) Handles Me.agTooltipActivationChange
        ToolTip1.Active = Etat
    End Sub
    ' Gestion du focus sur les champs 
    Private Sub frmAjoutLexique_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        OutilsEcran.TraiterKeyDown(sender, e)
    End Sub
    ' Gestion du focus 
    Private Sub frmAjoutLexique_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        OutilsEcran.TraiterKeyPress(sender, e)
    End Sub

    Private Sub frmAjoutLexique_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        InitialiserModele(ToolTip1, HelpProvider1, False, Nothing, Nothing)

        OutilsEcran.ChangerTitre(Me, "Titre00130", "")

        OutilsEcran.ChangerLook(Me, True, True, True)

        OutilsEcran.ChangerTaille(Me, False, False)

        ' positionne le bouton d'annulation
        Me.CancelButton = ButtonAnnuler

        ' positionne le bouton par défaut
        Me.AcceptButton = ButtonOK

        ' Erase error control.
        ErrorProvider1.SetError(TextBox1, "")

        ' Assigning Text fires TextChanged, so a non-blank initial name enables OK.
        TextBox1.Text = m_nomInitial

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Whitespace-only text keeps OK disabled, so Enter through AcceptButton does nothing.
        If TextBox1.Text.Trim() <> "" Then
            ButtonOK.Enabled = True
        Else
            ButtonOK.Enabled = False
        End If
    End Sub

    Public Event agMotCleAjoute(nom As String)

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        ' création d'un adapteur
        Dim da As New OleDbDataAdapter
        Dim dt As New DataTable
        Dim nom As String
        nom = OutilsConv.String2StringSQL(TextBox1.Text.Trim, False)

        ' récupère et vérifie avant de créer le nouveau mot les informations s'y rapportant
        Dim v As String = VerificationNouveauMotCle(nom, da, dt)
        If v <> "" Then
            OutilsEcran.MessageErreur("MsgAttention", (v), "", "", ErrorProvider1, TextBox1)
            Exit Sub
        End If

        ' nouvelle enregistrement
        Dim r As DataRow
        ' Reached only when the check returned "", so da carries the select and the command
        ' builder, and dt holds no matching row. Update then inserts just this row.
        r = dt.NewRow
        r.Item("mot") = nom
        dt.Rows.Add(r)

        Try
            ' Réinjecte le dataset dans la base.
            da.Update(dt)
            ' Raised only after the database write succeeds. On failure the form stays open and
            ' keeps the typed text.
            RaiseEvent agMotCleAjoute(nom)
            Me.Close()
        Catch ex As Exception
            Outils.AfficherException(ex, "", "")
        End Try

    End Sub

    ' vérifie la validité en renvoyant "" ou la chaine du message d'erreur ("ErrAjoutMC1").
    ' renvoie de da et dt
    Private Function VerificationNouveauMotCle(nom As String, ByRef da As OleDbDataAdapter, ByRef dt As DataTable) As String
        ' traite la chaine (recupère les valeurs de l'application et contrôle si elles ont été saisies)
        Dim mc As String = OutilsConv.String2StringSQL(nom, False)
        Dim err As String = ""

        ' Guards Substring, which would throw on an empty string. Empty input reports the same
        ' error as a name that is too short.
        If mc <> "" Then
            ' force la 1er lettre en majuscule
            mc = mc.Substring(0, 1).ToUpper + mc.Substring(1, Len(mc) - 1)
            ' controle si le 1er lettre est alpha
            If mc.Substring(0, 1) < "A" Or mc.Substring(0, 1) > "Z" Then
                err = "ErrAjoutMC1"
            Else
                ' controle la longueur
                If Len(mc) < 3 Then
                    err = "ErrAjoutMC2"
                Else
                    ' cherche si il existe déjà
                    da = New OleDbDataAdapter("select * from agflex where mot = ?", Params.iUtilisateur.Base)
                    da.SelectCommand.Parameters.AddWithValue("mot", mc)
                    ' The builder derives the INSERT that da.Update uses from this select. Without
                    ' it, Update has no insert command.
                    Dim cb As New OleDbCommandBuilder(da)

                    da.Fill(dt)
                    If dt.Rows.Count > 0 Then
                        err = "ErrAjoutMC3"
                    End If
                End If
            End If
        Else
            ' controle le mot clé saisi
            err = "ErrAjoutMC2"
        End If

        ' sortie de la fonction
        VerificationNouveauMotCle = err

    End Function
#End Region
End Class
