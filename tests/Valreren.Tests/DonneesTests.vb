Imports System.IO
Imports Valreren.Kernel

<Collection("Programme")>
Public Class DonneesTests

    ''' <summary>
    ''' The reference base is copied into a folder named by the two-digit user number, for example 7
    ''' gives "07" under Programme.Dossier. Any earlier copy is overwritten, and the path of the new
    ''' copy is returned.
    ''' </summary>
    Private Shared Function CopieBaseUtilisateur(ByVal Numero As Integer) As String
        Dim Dossier = Path.Combine(Programme.Dossier, Format(Numero, "00"))
        Directory.CreateDirectory(Dossier)
        Dim Chemin = Path.Combine(Dossier, "valreren.mdb")
        File.Copy(Params.iSysteme.CheminBaseReference, Chemin, True)
        Return Chemin
    End Function

    <Fact>
    Public Sub Les_bases_livrees_chargent_l_utilisateur_0_et_ses_parametres()
        Assert.Equal(0, Params.iUtilisateur.Numero)
        Assert.Equal(2026, Params.iUtilisateur.ExerciceEC)
        Assert.Equal(1, Params.iCompta.PlanComptable)
        Assert.Equal("880000", Params.iCompta.CompteExploitant)
    End Sub

    <Fact>
    Public Sub La_verification_de_structure_rajoute_une_colonne_et_la_base_se_compacte()
        Dim Chemin = CopieBaseUtilisateur(7)
        Try
            Using cn As New OleDb.OleDbConnection(Params.iSysteme.Connexion & Chemin)
            cn.Open()
            ' Dropping SUPPRIME from agfnom makes the copy differ from the reference, so the
            ' structure check has a column to restore.
            Call New OleDb.OleDbCommand("alter table agfnom drop column SUPPRIME", cn).ExecuteNonQuery()
        End Using
        ' After the check puts SUPPRIME back, compaction must succeed. Reading agfnom then shows
        ' both the column and the rows that were kept.
        StructureBase.VerifierStructureBase(Params.iSysteme.CheminBaseReference, Chemin, False, False)
        Assert.True(OutilsBD.CompacterMDB(Chemin, False))
            Using cn As New OleDb.OleDbConnection(Params.iSysteme.Connexion & Chemin)
            cn.Open()
            Dim Patients = OutilsBD.LireTable("select * from agfnom", cn)
            Assert.Contains("SUPPRIME", Patients.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName.ToUpper))
            Assert.True(Patients.Rows.Count > 0)
        End Using
        Finally
            ' The whole numbered folder is deleted, even when an assertion fails.
            Directory.Delete(Path.GetDirectoryName(Chemin), True)
        End Try
    End Sub

    <Fact>
    Public Sub Un_fichier_qui_n_est_pas_une_base_suit_le_chemin_3343()
        Dim Chemin = CopieBaseUtilisateur(8)
        ' Overwriting the copy with plain text leaves a file of the expected name that cannot be
        ' opened as a database.
        File.WriteAllText(Chemin, "ceci n'est pas une base")
        Dim Messages = Dialogues.Pendant(Sub()
                                             ' illisible : considérée comme ayant des données, sans message
                                             Assert.True(OutilsUtilisateur.VerifierDonneesUtilisateur(8))
                                             Assert.False(OutilsBD.CompacterMDB(Chemin, False))
                                         End Sub)
        Assert.Empty(Messages)
        Directory.Delete(Path.GetDirectoryName(Chemin), True)
    End Sub

End Class
