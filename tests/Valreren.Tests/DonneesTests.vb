Imports System.IO
Imports Valreren.Kernel

<Collection("Programme")>
Public Class DonneesTests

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
        Assert.Equal(Protection.eVersion.Demo, Params.iSysteme.Version.TypeVersion)
        ' les brouillons et les écritures validées ont les mêmes types et se fusionnent
        Dim t = OutilsBD.LireTable("select * from agfbro", Params.iUtilisateur.Base)
        t.Merge(OutilsBD.LireTable("select * from agfecr", Params.iUtilisateur.Base))
        Assert.Equal(GetType(Date), t.Columns("DAT").DataType)
        Assert.Equal(GetType(Boolean), t.Columns("GRP").DataType)
        Assert.Equal(GetType(String), t.Columns(19).DataType)
    End Sub

    <Fact>
    Public Sub Un_parametre_est_cree_puis_modifie_par_le_CommandBuilder()
        Params.SauverParametre(Params.iUtilisateur.Base, "agfsys6", "VAF", "ESSAIDONNEES", 42)
        Assert.Equal(42, CInt(Params.LireParametre(Params.iUtilisateur.Base, "agfsys6", "VAF", "ESSAIDONNEES")))
        Params.SauverParametre(Params.iUtilisateur.Base, "agfsys6", "VAF", "ESSAIDONNEES", 7)
        Assert.Equal(7, CInt(Params.LireParametre(Params.iUtilisateur.Base, "agfsys6", "VAF", "ESSAIDONNEES")))
        Assert.Equal(1, OutilsBD.CompterElements("select * from agfsys6 where code = 'ESSAIDONNEES'", Params.iUtilisateur.Base))
    End Sub

    <Fact>
    Public Sub Les_periodes_et_le_tiers_non_nul_se_lisent_comme_sous_Jet()
        Dim Lignes = OutilsBD.LireTable("select * from agfbro", Params.iUtilisateur.Base)
        Dim Debut As New Date(2026, 2, 1), Fin As New Date(2026, 3, 31)
        Assert.Equal(Lignes.Select("DAT >= #02/01/2026# and DAT <= #03/31/2026#").Length,
                     OutilsBD.CompterElements("select ID from agfbro where DAT >= " & OutilsConv.Date2DateSQL(Debut) & " and DAT <= " & OutilsConv.Date2DateSQL(Fin), Params.iUtilisateur.Base))
        ' Jet lit « TIE <> null » comme « TIE is not null »
        Dim AvecTiers = Lignes.Select("TIE is not null and TIE <> ''").Length
        Assert.True(AvecTiers > 0)
        Assert.Equal(AvecTiers, OutilsBD.CompterElements("select ID from agfbro where TIE <> '' and TIE <> null", Params.iUtilisateur.Base))
    End Sub

    <Fact>
    Public Sub La_verification_de_structure_rajoute_une_colonne_et_la_base_se_compacte()
        Dim Chemin = CopieBaseUtilisateur(7)
        Try
            Using cn As New OleDb.OleDbConnection(Params.iSysteme.Connexion & Chemin)
            cn.Open()
            Call New OleDb.OleDbCommand("alter table agfnom drop column SUPPRIME", cn).ExecuteNonQuery()
        End Using
        StructureBase.VerifierStructureBase(Params.iSysteme.CheminBaseReference, Chemin, False, False)
        Assert.True(OutilsBD.CompacterMDB(Chemin, False))
            Using cn As New OleDb.OleDbConnection(Params.iSysteme.Connexion & Chemin)
            cn.Open()
            Dim Patients = OutilsBD.LireTable("select * from agfnom", cn)
            Assert.Contains("SUPPRIME", Patients.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName.ToUpper))
            Assert.True(Patients.Rows.Count > 0)
        End Using
        Finally
            Directory.Delete(Path.GetDirectoryName(Chemin), True)
        End Try
    End Sub

    <Fact>
    Public Sub Un_fichier_qui_n_est_pas_une_base_suit_le_chemin_3343()
        Dim Chemin = CopieBaseUtilisateur(8)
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
