Imports Valreren.Kernel

''' <summary>
''' Réorganisation des fichiers : OutilsUtilisateur.ReorganisationDesFichiers (écritures sans date, contrôles
''' d'intégrité, compactage des bases, fichier des patients, comptes) sous la fenêtre d'attente ; les étapes qu'il
''' note dans le journal (Journal.log) pendant le traitement sont ensuite affichées.
''' </summary>
Public Class frmReorganisationFichiers
    Inherits modVide

    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
    End Sub

    Private Sub frmReorganisationFichiers_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        OutilsEcran.ChangerTitre(Me)
        Me.CancelButton = CtrlExit1.btnExit
    End Sub

    ''' <summary>Lance la réorganisation et renvoie les lignes que le traitement a ajoutées au journal.</summary>
    Public Shared Function Reorganiser() As String
        Dim journal As String = Application.StartupPath & "\Journal.log"
        Dim debut As Long = 0
        If IO.File.Exists(journal) Then debut = New IO.FileInfo(journal).Length
        OutilsUtilisateur.ReorganisationDesFichiers()
        If Not IO.File.Exists(journal) Then Return ""
        Dim octets() As Byte = IO.File.ReadAllBytes(journal)
        Return System.Text.Encoding.UTF8.GetString(octets, CInt(debut), CInt(octets.Length - debut))
    End Function

    Private Sub ctrlLancer_agClick() Handles ctrlLancer.agClick
        ctrlLancer.Enabled = False
        Dim fAt As frmAttendre = OutilsEcran.OuvrirFenetreAttente("Réorganisation des fichiers en cours...", "")
        Try
            txtJournal.Text = Reorganiser().Replace(vbLf, vbCrLf).Replace(vbCr & vbCrLf, vbCrLf)
        Catch ex As Exception
            Outils.AfficherException(ex, "", "")
        Finally
            OutilsEcran.FermerFenetreAttente(fAt)
        End Try
        txtJournal.AppendText(vbCrLf & "Réorganisation terminée.")
        ctrlLancer.Enabled = True
    End Sub

    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick
        Me.Close()
    End Sub

End Class
