Imports Valreren.Kernel

''' <summary>
''' "Le saviez-vous ?" : les astuces de la table agflsv (base des modèles), une à la fois, avec la case
''' qui empêche leur affichage au démarrage (paramètre VAF/NEPASAFFICHERLSV de l'utilisateur).
''' </summary>
Public Class frmLSV
    Inherits modVide

    Public Enum MODE
        ModeAvecCheckbox
    End Enum

    Private m_astuces As New DataTable
    Private m_rang As Integer

    Public Sub New(ByVal Mode As MODE)
        MyBase.New()
        Me.InitializeComponent()
    End Sub

    Private Sub frmLSV_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        OutilsEcran.ChangerTitre(Me)
        m_astuces = OutilsBD.LireTable("select TEXTE from agflsv order by ID", Params.iSysteme.BaseTemp)
        ' une astuce différente à chaque ouverture
        If m_astuces.Rows.Count > 0 Then m_rang = New Random().Next(m_astuces.Rows.Count) - 1
        AfficherSuivante()
        cbNePasAfficher.Checked = Params.iUtilisateur.NePasAfficherLSV
        Me.CancelButton = ctrlFermer.Button1
    End Sub

    Private Sub AfficherSuivante()
        If m_astuces.Rows.Count = 0 Then Exit Sub
        m_rang = (m_rang + 1) Mod m_astuces.Rows.Count
        lblAstuce.Text = OutilsConv.DBnullDonneVide(m_astuces.Rows(m_rang)("TEXTE"))
    End Sub

    Private Sub ctrlSuivante_agClick() Handles ctrlSuivante.agClick
        AfficherSuivante()
    End Sub

    Private Sub ctrlFermer_agClick() Handles ctrlFermer.agClick
        Me.Close()
    End Sub

    Private Sub frmLSV_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If cbNePasAfficher.Checked <> Params.iUtilisateur.NePasAfficherLSV Then
            Params.iUtilisateur.NePasAfficherLSV = cbNePasAfficher.Checked
            Params.SauverParametre(Params.iUtilisateur.Base, "agfsys6", "VAF", "NEPASAFFICHERLSV", CInt(cbNePasAfficher.Checked))
        End If
    End Sub

End Class
