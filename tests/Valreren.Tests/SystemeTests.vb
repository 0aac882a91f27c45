Imports System.IO
Imports Valreren.Kernel
Imports Valreren.Skin1

''' <summary>
''' Le menu Système de la fenêtre principale démarrée : régénération du jeu d'essai, purge de l'exercice archivé le
''' plus ancien, importation d'une version précédente (refusée en démonstration) et télémaintenance.
''' </summary>
<Collection("Programme")>
Public Class SystemeTests

    ''' <summary>
    ''' Reads Params.iUtilisateur.Base at each call, so after a FenetrePrincipale opens another user
    ''' or reopens the base, the count is taken on whichever base is open at that moment.
    ''' </summary>
    Private Shared Function Compter(ByVal Sql As String) As Integer
        Return OutilsBD.CompterElements(Sql, Params.iUtilisateur.Base)
    End Function

    ''' <summary>
    ''' Puts the program folder first and combines every name under it, e.g. Dossier("00", "2024",
    ''' "valreren.mdb") gives the program folder, then 00\2024\valreren.mdb.
    ''' </summary>
    Private Shared Function Dossier(ByVal ParamArray Noms() As String) As String
        Return Path.Combine({Programme.Dossier}.Concat(Noms).ToArray())
    End Function

    <Fact>
    Public Sub La_regeneration_remet_le_jeu_d_essai_de_l_utilisateur_0_apres_confirmation()
        Using w As New FenetrePrincipale("00")
            ' Counted before the table is emptied, so the row count after regeneration can be
            ' compared with the delivered one.
            Dim Nombre As Integer = Compter("select * from agfbro")
            Call New OleDb.OleDbCommand("delete from agfbro", Params.iUtilisateur.Base).ExecuteNonQuery()
            Dim Regenerer As Action = AddressOf w.Menu("RegénérationDujeuDessaiToolStripMenuItem").PerformClick
            ' Answering No to the single confirmation must leave the emptied table untouched,
            ' which the next assertion checks.
            Assert.Equal({Ressources.LireChaine("MsgRegenJeuEssai")}, Dialogues.Pendant(Regenerer, DialogResult.No))
            Assert.Equal(0, Compter("select * from agfbro"))
            Assert.Equal({Ressources.LireChaine("MsgRegenJeuEssai")}, Dialogues.Pendant(Regenerer, DialogResult.Yes))
            ' la base est recopiée de la base de référence et rouverte
            Assert.Equal(Nombre, Compter("select * from agfbro"))
            ' Regeneration reopens the base for user 0, so the user number must still be 0.
            Assert.Equal(0, Params.iUtilisateur.Numero)
        End Using
    End Sub

    <Fact>
    Public Sub La_purge_supprime_l_exercice_archive_le_plus_ancien_apres_confirmation()
        ' Creates two archived years by copying the delivered base, so the oldest year, 2024, is
        ' purged first and 2025 after it.
        For Each Annee In {"2024", "2025"}
            Directory.CreateDirectory(Dossier("00", Annee))
            ' File.Copy without overwrite throws if the file exists, so these year folders must
            ' not be present before the test.
            File.Copy(Dossier("livre", "valreren.mdb"), Dossier("00", Annee, "valreren.mdb"))
        Next
        Using w As New FenetrePrincipale("00")
            Dim Purger As Action = AddressOf w.Menu("PurgeDeLexerciceLePlusAncienToolStripMenuItem").PerformClick
            ' For 2024 the expected question is MsgPurgeExercice2, then "2024 ?", a line break,
            ' then MsgPurgeExercice3.
            Dim Question = Function(Annee As String) Ressources.LireChaine("MsgPurgeExercice2") & Annee & " ?" & vbCrLf & Ressources.LireChaine("MsgPurgeExercice3")
            Assert.Equal({Question("2024")}, Dialogues.Pendant(Purger, DialogResult.No))
            Assert.True(Directory.Exists(Dossier("00", "2024")))
            Assert.Equal({Question("2024")}, Dialogues.Pendant(Purger, DialogResult.Yes))
            Assert.False(Directory.Exists(Dossier("00", "2024")))
            Assert.Equal({"2025"}, Params.iUtilisateur.ExercicesArchives.Cast(Of String))
            ' la dernière archive purgée, choix de l'exercice et purge sont désactivés
            Assert.Equal({Question("2025")}, Dialogues.Pendant(Purger, DialogResult.Yes))
            Assert.False(Directory.Exists(Dossier("00", "2025")))
            ' Once no archive is left, both menu items must be disabled, so Actifs must return
            ' False for each.
            Assert.Equal({False, False}, w.Actifs("PurgeDeLexerciceLePlusAncienToolStripMenuItem", "ChoixDeLexerciceactifArchivéToolStripMenuItem"))
        End Using
    End Sub

    <Fact>
    Public Sub L_importation_d_une_version_precedente_est_refusee_en_demonstration_sans_rien_ecrire()
        ' Records whether user 01's base existed beforehand, so the Finally block deletes the
        ' folder only if this test created it.
        Dim Creee As Boolean = Not File.Exists(Dossier("01", "valreren.mdb"))
        OutilsUtilisateur.CreerBaseUtilisateur(1)
        Try
            Using w As New FenetrePrincipale("01")
                ' Byte snapshot of the base file, compared at the end to show the refused import
                ' wrote nothing.
                Dim Avant As Byte() = File.ReadAllBytes(Params.iUtilisateur.CheminBase)
                ' Oui à l'avertissement ; l'utilisateur prend le dossier habituel de l'ancienne version et lance l'importation
                Dim Messages = w.Pendant(AddressOf w.Menu("ImporterUneComptabilitéDeVersionInférieureÀ6ToolStripMenuItem").PerformClick, New Dictionary(Of String, Action(Of Form)) From {
                    {"frmImportationDeVersion5", Sub(f)
                                                     DirectCast(FenetrePrincipale.Zone(f, "rb1std"), RadioButton).Checked = True
                                                     FenetrePrincipale.Cliquer(f, "btnGo")
                                                     f.CancelButton.PerformClick()
                                                 End Sub}}, DialogResult.Yes, DialogResult.OK)
                ' The first three screens are skipped, so the import screen must be the only other
                ' screen opened.
                Assert.Equal({"frmImportationDeVersion5"}, w.Ecrans.Skip(3))
                ' Expects the warning (Msg000101 with %UTIL replaced, followed by Msg000102), then
                ' the refusal Err00082.
                Assert.Equal({Ressources.LireChaine("Msg000101").Replace("%UTIL", "01 - Démonstration") & Ressources.LireChaine("Msg000102"), Ressources.LireChaine("Err00082")}, Messages)
                Assert.Equal(Avant, File.ReadAllBytes(Params.iUtilisateur.CheminBase))
                ' et la base de l'utilisateur reste ouverte
                Assert.Equal(8, Compter("select * from agfbro"))
            End Using
        Finally
            ' Removes only a folder this test created, so a user 01 set up before the test is
            ' kept.
            If Creee Then Directory.Delete(Dossier("01"), True)
        End Try
    End Sub

    <Fact>
    Public Sub La_reorganisation_de_l_utilisateur_01_ne_signale_que_les_ecritures_validees_hors_nomenclature()
        Dim Creee As Boolean = Not File.Exists(Dossier("01", "valreren.mdb"))
        OutilsUtilisateur.CreerBaseUtilisateur(1)
        Try
            Using w As New FenetrePrincipale("01")
                ' le compte de l'assurance, passée en écriture validée, rattaché à une autre rubrique ; le brouillard reste conforme
                Call New OleDb.OleDbCommand("update agfplc set RUB = '23' where CODE = '616000'", Params.iUtilisateur.Base).ExecuteNonQuery()
                w.Menu("RéorganisationDesfichiersToolStripMenuItem").PerformClick()
                ' Single fails unless the menu opened exactly one reorganisation child window.
                Dim Ecran = w.Main.MdiChildren.OfType(Of frmReorganisationFichiers)().Single()
                Dim Messages = Dialogues.Pendant(Sub() FenetrePrincipale.Cliquer(Ecran, "ctrlLancer"))
                Ecran.Close()
                Assert.Equal({"Erreur grave : Compte de nomenclature invalide dans certaines écritures de agfecr. Appeler le support technique pour réparation"}, Messages)
            End Using
        Finally
            ' The UPDATE changed user 01's base, so an existing base is overwritten with the
            ' reference base instead of deleted.
            If Creee Then Directory.Delete(Dossier("01"), True) Else File.Copy(Params.iSysteme.CheminBaseReference, Dossier("01", "valreren.mdb"), True)
        End Try
    End Sub

    <Fact>
    Public Sub La_telemaintenance_refuse_un_code_faux_et_ouvre_l_editeur_des_tables_sur_le_code_du_technicien()
        Using w As New FenetrePrincipale("00")
            Dim Refuse As Boolean
            w.Pendant(AddressOf w.Menu("TélémaintenanceToolStripMenuItem").PerformClick, New Dictionary(Of String, Action(Of Form)) From {
                {"frmMaintenance", Sub(f)
                                       Dim Code = FenetrePrincipale.Zone(f, "TextBox1")
                                       ' un code faux est effacé (l'utilisateur 0 n'affiche pas les messages d'erreur) et l'écran attend le suivant
                                       FenetrePrincipale.Valider(Code, "0000")
                                       ' Uses And, not AndAlso, so all three conditions are
                                       ' evaluated, and Refuse is True only if the screen is still
                                       ' visible, the code is cleared and the result is
                                       ' CodeInvalide.
                                       Refuse = f.Visible And Code.Text = "" And DirectCast(f, frmMaintenance).agResultat = frmMaintenance.eResult.CodeInvalide
                                       ' le technicien calcule le code de la date et de l'heure affichées dans le titre :
                                       ' jour × secondes + mois × minutes + année sur deux chiffres × heures, plus 1234
                                       Dim h = Date.ParseExact(f.Text.Substring(f.Text.Length - 19), "dd/MM/yyyy HH:mm:ss", Nothing)
                                       ' For a title ending 08/01/2026 14:30:15: 8×15 + 1×30 +
                                       ' 26×14 = 514, plus 1234 gives "1748". The largest possible
                                       ' value, 31×59 + 12×59 + 99×23 + 1234 = 6048, still fits in
                                       ' four digits.
                                       FenetrePrincipale.Valider(Code, Format(h.Day * h.Second + h.Month * h.Minute + (h.Year Mod 100) * h.Hour + 1234, "0000"))
                                   End Sub},
                {"frmMaintenanceModifTable", Sub(f)
                                                 ' fermé une fois sa liste des tables chargée (son minuteur de chargement ne reste pas armé)
                                                 Dim Tables = DirectCast(FenetrePrincipale.Zone(f, "cbTable"), ComboBox)
                                                 ' Pumps messages for up to ten seconds so the
                                                 ' screen's load timer can run and fill the table
                                                 ' list before it is checked.
                                                 Dim Limite = Now.AddSeconds(10)
                                                 Do While Tables.Items.Count = 0 And Now < Limite
                                                     Application.DoEvents()
                                                 Loop
                                                 Assert.NotEmpty(Tables.Items)
                                                 f.Close()
                                             End Sub}})
            ' Checked only after Pendant returns, because the handler that sets Refuse runs while
            ' the maintenance screen is open.
            Assert.True(Refuse)
            ' Both screens must have opened in this order, which shows the correct code led to the
            ' table editor.
            Assert.Equal({"frmMaintenance", "frmMaintenanceModifTable"}, w.Ecrans.Skip(3))
        End Using
    End Sub

End Class
