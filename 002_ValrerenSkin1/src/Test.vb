Imports Valreren.Kernel
Imports Valreren.Report
Imports OleDb

''' <summary>
''' Test form whose buttons raise errors on purpose and count clicks in the title.
''' </summary>
Public Class Test
    Inherits modVide

    Private m_lexique As Boolean = False

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub Test_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        OutilsEcran.ChangerLook(Me, True, True, False)

        ' Escape now triggers btnQuitter, which closes the form.
        Me.CancelButton = btnQuitter

    End Sub


    Private Sub btnExc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExc.Click
        Dim i As Integer = 0
        ' VB "/" divides as Double, so 69 / 0 gives Infinity and the conversion to Integer throws
        ' OverflowException, left uncaught here.
        Dim j As Integer = 69 / i 'Test du traitement général des erreurs (avec mail)
    End Sub

    Private Sub btnQuitter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuitter.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Dim i As Integer = 0
            ' Same OverflowException, but caught and shown through Outils.AfficherException.
            Dim j As Integer = 69 / i 'Test du traitement général des erreurs (avec mail)
        Catch ex As Exception
            Outils.AfficherException(ex, "", "")
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            'SI on fait un ouverture exclusive sur un fichier Access, on EMMERDE tous ceux qui l'utilise en ouverture partagée
            'Donc le seul problème, c'est qu'une tutelle qui se connecte comme ça déclenche un meltdown chez tous les autres
            Dim strCon As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=c:\valreren\valreren.mdb;Mode=Share Deny None;"
            ' This replaces the shared mode, so the open below asks Jet for the file with
            ' Mode=Deny.
            strCon = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=c:\valreren\valreren.mdb;Mode=Deny;"
            Using cn As OleDbConnection = New OleDbConnection(strCon)
                cn.Open()
            End Using
        Catch ex As Exception
            Outils.AfficherException(ex, "", "")
        End Try
    End Sub

    Private Sub CtrlBoutonEncadre1_agClick() Handles CtrlBoutonEncadre1.agClick
        ' Static keeps the count between clicks, separately from nbClics in Button3.
        Static nbClicsEncadre As Int64
        nbClicsEncadre += 1
        Me.Text = nbClicsEncadre
        MsgBox("test")
    End Sub

    Private Sub CtrlBoutonEncadre1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles CtrlBoutonEncadre1.Load

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Static dateTest As Date = Nothing
        Static nbClics As Int64
        nbClics += 1
        Me.Text = nbClics
    End Sub

    Private Sub Button3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.DoubleClick

    End Sub

End Class
