Imports System.IO
Imports Microsoft.Reporting.WinForms
Imports Valreren.Kernel
Imports Valreren.Skin1

''' <summary>
''' La déclaration 2035 et les balances : les tableaux OG et leur paramétrage, l'export EDI-TDFC, le fichier des
''' écritures comptables, la balance de trésorerie, l'exportation de la balance, les analyses annuelles ; menés par
''' leurs écrans sur le jeu d'essai, chaque test remettant la base livrée à la fin.
''' </summary>
<Collection("Programme")>
Public Class DeclarationTests
    Implements IDisposable

    ' les fichiers du dossier de l'utilisateur 0 avant le test : ceux que le test écrit sont effacés à la fin
    Private ReadOnly Avant As String() = Directory.GetFiles(Path.Combine(Programme.Dossier, "00"))

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Directory.GetFiles(Path.Combine(Programme.Dossier, "00")).Except(Avant)
            File.Delete(f)
        Next
        Programme.RemettreBaseLivree()
    End Sub

    ''' <summary>La première zone de texte d'un écran.</summary>
    Private Shared Function ZoneDeTexte(ByVal c As Control) As TextBox
        For Each e As Control In c.Controls
            Dim t = If(TypeOf e Is TextBox, e, ZoneDeTexte(e))
            If t IsNot Nothing Then Return t
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Mène une action d'un écran ; les états qu'elle ouvre en modal sont lus (une fois chacun) puis fermés (rendus dans l'ordre), l'écran
    ''' de saisie du tableau OG24 est validé tel quel ; aucun message ne doit s'afficher.
    ''' </summary>
    Friend Shared Function Etats(ByVal Action As Action) As List(Of LocalReport)
        Dim lus As New List(Of LocalReport)
        Dim messages = Dialogues.Pendant(Sub() Dialogues.Fenetres(Action, Sub(f)
                                                               Dim rv = f.Controls.OfType(Of ReportViewer)().FirstOrDefault()
                                                               If rv IsNot Nothing Then
                                                                   If Not lus.Contains(rv.LocalReport) Then lus.Add(rv.LocalReport)
                                                                   f.DialogResult = DialogResult.Cancel
                                                               ElseIf TypeOf f Is frmTableauOG24Affichage Then
                                                                   Zone(Of Button)(Zone(Of Control)(f, "btnContinuer"), "Button1").PerformClick()
                                                               End If
                                                           End Sub))
        Assert.Empty(messages)
        Return lus
    End Function

    ''' <summary>Répond aux InputBox d'une action dans l'ordre (Nothing : la valeur proposée) ; rend les messages affichés.</summary>
    Friend Shared Function Repondre(ByVal Action As Action, ByVal ParamArray Reponses() As String) As List(Of String)
        Dim aDonner As New Queue(Of String)(Reponses)
        Return Dialogues.Pendant(Sub() Dialogues.Fenetres(Action, Sub(f)
                                                                      ' une boîte de trop est fermée sans réponse
                                                                      If aDonner.Count = 0 Then f.DialogResult = DialogResult.Cancel : Return
                                                                      Dim r = aDonner.Dequeue()
                                                                      If r IsNot Nothing Then ZoneDeTexte(f).Text = r
                                                                      CType(f.AcceptButton, Button).PerformClick()
                                                                  End Sub))
    End Function

    ''' <summary>Les lignes que l'état a reçues.</summary>
    Friend Shared Function Lignes(ByVal lr As LocalReport) As List(Of DataRowView)
        Return CType(ListBindingHelper.GetList(lr.DataSources(0).Value), IList).Cast(Of DataRowView)().ToList()
    End Function

    <Fact>
    Public Sub Les_tableaux_OG_reprennent_les_montants_de_leur_parametrage()
        Dim f As New frmTableauxOG
        f.Show()
        Try
            ' écritures validées : l'assurance (rubrique 22) au tableau OG24, l'apport personnel au tableau OG31
            Zone(Of RadioButton)(f, "bro_ecr3").Checked = True
            Dim og24 = Lignes(Etats(Sub() Zone(Of ctrlPreviewPrint)(f, "cpp24").agRaisePreview()).Single())
            Dim og31 = Lignes(Etats(Sub() Zone(Of ctrlPreviewPrint)(f, "cpp31").agRaisePreview()).Single())
            ' brouillard compris : le remboursement de frais (rubrique 06) au tableau OG27
            Zone(Of RadioButton)(f, "bro_ecr2").Checked = True
            Dim og27 = Lignes(Etats(Sub() Zone(Of ctrlPreviewPrint)(f, "cpp27").agRaisePreview()).Single())
            ' OG24 : montant de la rubrique 22, rien de privé ; OG27 : la ligne AJ porte le libellé de l'écriture
            Dim assurances = og24.Single(Function(r) r("CODE1") = "DU")
            Assert.Equal({320.0, 0.0}, {CDbl(assurances("MONTANT")), CDbl(assurances("REINTEG"))})
            Dim aj = og27.Single(Function(r) r("CODE2") = "AJ")
            Assert.Equal({"Remboursement de frais de formation", "45"}, {CStr(aj("LIBELLE")), CStr(aj("MONTANT"))})
            ' OG31 : trésorerie de début (150 + 2 500) et de fin (210 + 1 550), apport de 500
            Dim og = og31.Single()
            Assert.Equal({2650.0, 1760.0, 500.0}, {CDbl(og("AJ")), CDbl(og("AA")), CDbl(og("BC1"))})
            Assert.Equal("Apports de l'exploitant", og("LIBBC1"))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Le_parametrage_OG_par_defaut_remet_celui_de_la_base_de_reference()
        Call New OleDb.OleDbCommand("update PARAMOG set CPTinclus = '850200' where Tableau = 'OG31' and Donnee = 'AZ1'", Params.iUtilisateur.Base).ExecuteNonQuery()
        Dim compte = Function() OutilsBD.LireElement("select CPTinclus from PARAMOG where Tableau = 'OG31' and Donnee = 'AZ1'", Params.iUtilisateur.Base, Nothing)
        Dim f As New frmTableauxOGParametrage
        f.Show()
        Try
            ' l'onglet du tableau OG31
            Zone(Of TabControl)(f, "TabControl1").SelectedIndex = 2
            Dim bouton = Zone(Of Button)(f, "btnParamDefautOG31")
            Dim question = Ressources.LireChaine("Msg000125", False).Replace("%T%", "OG31")
            Assert.Equal({question}, Dialogues.Pendant(Sub() bouton.PerformClick(), DialogResult.No))
            Assert.Equal("850200", compte())
            Dim messages = Dialogues.Pendant(Sub() bouton.PerformClick(), DialogResult.Yes, DialogResult.OK)
            Assert.Equal({question, Ressources.LireChaine("Msg000126", False).Replace("%T%", "OG31")}, messages)
            Assert.Equal("850100", compte())
            Assert.Equal(2, OutilsBD.CompterElements("select * from PARAMOG where Tableau = 'OG31'", Params.iUtilisateur.Base))
            Assert.Equal("850100", Zone(Of ctrlListe)(f, "cAZ1").agValue)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub L_export_EDI_TDFC_ecrit_ses_cinq_fichiers_dans_le_dossier_de_l_utilisateur()
        Dim f As New frmTableauxOG
        f.Show()
        Try
            Zone(Of RadioButton)(f, "bro_ecr3").Checked = True
            Dim exporter = Sub() Zone(Of Button)(Zone(Of Control)(f, "CtrlExportEDI"), "Button1").PerformClick()
            ' un calcul en erreur (le solde d'un mode de règlement vide) est signalé et le curseur revient
            Call New OleDb.OleDbCommand("update agfsys set MONTANT = null where CLE = 'MOD' and CODE = 8", Params.iUtilisateur.Base).ExecuteNonQuery()
            Assert.StartsWith("Valreren a rencontré une erreur", Dialogues.Pendant(exporter).Single())
            Assert.Equal(Cursors.Default, f.Cursor)
            Call New OleDb.OleDbCommand("update agfsys set MONTANT = 0 where CLE = 'MOD' and CODE = 8", Params.iUtilisateur.Base).ExecuteNonQuery()
            Assert.Equal({Ressources.LireChaine("Msg000136", False)}, Dialogues.Pendant(exporter))
        Finally
            f.Close()
        End Try
        Dim fichier = Function(nom As String) File.ReadAllLines(Path.Combine(Programme.Dossier, "00", "EDI-TDFC_" & nom & "_2026.csv"), Text.Encoding.Default)
        Assert.Contains("""DU"";""320,00""", fichier("OGBNC03"))
        Assert.Contains("""AH"";""""", fichier("OGBNC02"))
        Assert.Contains("""BC"";""500,00""", fichier("OGBNC04"))
        Dim cumuls = fichier("BalanceDeClotureCumuls")
        Assert.StartsWith("""TOTAL:""", cumuls.Last())
        Assert.Equal(TableauxOG.EcrituresBalanceDeCloture.Rows.Count, fichier("BalanceDeClotureDetail").Length)
    End Sub

    <Fact>
    Public Sub Le_FEC_attend_la_validation_du_brouillard_puis_ecrit_les_ecritures_de_l_exercice()
        Using principale As New frmMain
            Dim exporter = Sub() GetType(frmMain).GetMethod("ExportationDesÉcrituresComptablesToolStripMenuItem_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(principale, {Nothing, EventArgs.Empty})
            Dim messages = Repondre(exporter)
            Assert.Contains("non validées", messages.Single())

            Call New OleDb.OleDbCommand("delete from agfbro", Params.iUtilisateur.Base).ExecuteNonQuery()
            ' la cotisation sans référence de pièce, la banque ouverte à 123 456,78 (comme l'écran des comptes la recharge)
            Call New OleDb.OleDbCommand("update agfecr set REF = null where CPT = '646000'", Params.iUtilisateur.Base).ExecuteNonQuery()
            Call New OleDb.OleDbCommand("update agfsys set MONTANT = 123456.78 where CLE = 'MOD' and CODE = 1", Params.iUtilisateur.Base).ExecuteNonQuery()
            Params.ChargerComptesTresorerieUtilisateur(Params.iUtilisateur.Base)
            messages = Repondre(exporter, "123456789", Nothing)
            Dim fec = Path.Combine(Programme.Dossier, "00", "123456789FEC20261231.txt")
            Assert.Contains(fec.Replace("/", "\"), messages.Single().Replace("/", "\"))
            ' en-tête, soldes d'ouverture de la caisse et de la banque, puis les cinq écritures validées numérotées à la suite
            Dim lignes = File.ReadAllLines(fec, Text.Encoding.Default).Select(Function(l) l.Split(vbTab)).ToList()
            Assert.Equal(8, lignes.Count)
            Assert.Equal({"JournalCode", "JournalLib", "EcritureNum"}, lignes(0).Take(3))
            Assert.Equal({"AN", "530000", "150,00"}, {lignes(1)(0), lignes(1)(4), lignes(1)(11)})
            Assert.Equal({"AN", "512100", "123456,78"}, {lignes(2)(0), lignes(2)(4), lignes(2)(11)})
            Assert.Equal({"D", "3", "20260102", "646000", "AUCUNE", "Cotisation URSSAF", "1250,00", "0,00"}, {lignes(3)(0), lignes(3)(2), lignes(3)(3), lignes(3)(4), lignes(3)(8), lignes(3)(10), lignes(3)(11), lignes(3)(12)})
            Assert.All(lignes, Sub(l) Assert.Equal(23, l.Length))
            Assert.Contains("siren=123456789", File.ReadAllText(Path.Combine(Programme.Dossier, "00", "2035.ini")))
            ' SIREN effacé : rien n'est exporté
            Assert.Empty(Repondre(exporter, "", Nothing))
        End Using
    End Sub

    <Fact>
    Public Sub La_balance_de_tresorerie_donne_soldes_balance_et_resultat_fiscal()
        Dim f As New frmBalanceDeTresorerie
        f.Show()
        Try
            Zone(Of RadioButton)(f, "bro_ecr2").Checked = True
            Dim etat = Function(n As Integer) Etats(Sub() Zone(Of ctrlPreviewPrint)(f, "CtrlPreviewPrint" & n).agRaisePreview()).Single()
            ' soldes de fin : caisse 150 + 90 - 23,50 ; banque 2 500 + 665 - 2 516,40
            Dim soldes = Lignes(etat(1))
            Assert.Equal({216.5, 648.6}, soldes.Take(2).Select(Function(r) Math.Round(CDbl(r("fin")), 2)))
            ' balance : l'apport personnel, la part privée du téléphone (20 % de 23,50), les honoraires
            Dim balance = Lignes(etat(2))
            Assert.Equal({500.0, 4.7, 280.0}, {"1511", "1000", "7000"}.Select(Function(c) Math.Round(CDbl(balance.Single(Function(r) r("ref") = c)("montant")), 2)))
            ' résultat fiscal : 325 de recettes moins 2 535,20 de dépenses professionnelles
            Dim resultat = etat(3)
            Assert.Equal({2535.2, 325.0}, Lignes(resultat).Select(Function(r) Math.Round(CDbl(r("montant")), 2)))
            Assert.Equal({"Déficit", " 2 210,20", "False"}, {"LIBBENDEF", "MTBENDEF", "BENEF"}.Select(Function(p) resultat.GetParameters()(p).Values(0)))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub L_exportation_de_la_balance_ecrit_comptes_et_tresorerie()
        Dim configuration = Params.iSysteme.ExecutableAg & ".config", avant = File.ReadAllText(configuration)
        Dim f As New frmExportBalance
        f.Show()
        Try
            ' le dossier proposé est celui de l'utilisateur, sous le nom de chaque fichier ; il est retenu pour la fois suivante
            Dim dossier = Path.Combine(Programme.Dossier, "00").Replace("/", "\")
            For Each b In {"C", "T"}
                Dim message = Assert.Single(Repondre(Sub() Zone(Of Button)(Zone(Of Control)(f, "cExportB" & b), "Button1").PerformClick(), New String() {Nothing}))
                Assert.Equal(Ressources.LireChaine(If(b = "C", "Msg000110", "Msg000111"), False).Replace("%FILE", dossier & "\balance" & b.ToLower & ".txt"), message.Replace("/", "\"))
                Assert.Equal(dossier, Params.LireParametrePoste("CHEMIN_EXPORT_BALANCE_" & b, 0).Replace("/", "\"))
            Next
        Finally
            f.Close()
            File.WriteAllText(configuration, avant)
        End Try
        ' brouillard compris (le choix de l'écran) : solde de début, mouvements et solde de fin, montants au point
        Dim lire = Function(n As String) File.ReadAllLines(Path.Combine(Programme.Dossier, "00", n), Text.Encoding.Default).Select(Function(l) l.Split(vbTab)).ToList()
        Dim comptes = lire("balancec.txt")
        Assert.Equal({"""613200""", """Loyer et charges du cabinet""", "0.00", "0.00", "-850.00", "-850.00", ""}, comptes.Single(Function(l) l(0) = """613200"""))
        Assert.Equal({"2650.00", "2650.00"}, {comptes.Last()(2), comptes.Last()(5)})
        Dim tresorerie = lire("balancet.txt")
        Assert.Equal({"""0""", """1""", """6""", """7"""}, tresorerie.Select(Function(l) l(0)))
        Assert.Equal({"2500.00", "-1851.40", "648.60"}, {tresorerie(1)(2), tresorerie(1)(4), tresorerie(1)(5)})
    End Sub

    <Fact>
    Public Sub L_analyse_annuelle_compare_l_exercice_a_l_archive_de_l_annee_precedente()
        ' l'utilisateur de démonstration (le menu est fermé à l'utilisateur 0), avec les exercices 2025 et 2024 archivés,
        ' la cotisation (1 000) datée du 02/01/2025 et du 29/02/2024
        OutilsUtilisateur.CreerBaseUtilisateur(1)
        Dim archives As New List(Of String)
        For Each cotisation In {New Date(2025, 1, 2), New Date(2024, 2, 29)}
            Dim archive = Path.Combine(Programme.Dossier, "01", CStr(cotisation.Year))
            archives.Add(archive)
            Directory.CreateDirectory(archive)
            File.Copy(Path.Combine(Programme.Dossier, "01", "valreren.mdb"), Path.Combine(archive, "valreren.mdb"), True)
            Using cn As New OleDb.OleDbConnection(Params.iSysteme.Connexion & Path.Combine(archive, "valreren.mdb"))
                cn.Open()
                Dim cmd As New OleDb.OleDbCommand("update AGFECR set DAT = ?, MTE = 1000 where CPT = '646000'", cn)
                cmd.Parameters.AddWithValue("?", cotisation)
                cmd.ExecuteNonQuery()
            End Using
        Next
        Try
            Assert.True(Params.ChargerParametresUtilisateur(1))
            Dim f As New frmEditionSelectionDates(frmEditionSelectionDates.eMode.AnalyseComptes, "rptTitre00010")
            f.Show()
            Dim lr, fevrier As LocalReport
            Try
                lr = Etats(Sub() Zone(Of ctrlPreviewPrint)(f, "CtrlPreviewPrint1").agRaisePreview()).Single()
                ' janvier et février 2024, jusqu'au 29, comparés à 2023 qui n'a pas de 29 février
                Zone(Of ctrlDate)(f, "DateDeb").agDateValue = New Date(2024, 1, 1)
                Zone(Of ctrlDate)(f, "DateFin").agDateValue = New Date(2024, 2, 29)
                fevrier = Etats(Sub() Zone(Of ctrlPreviewPrint)(f, "CtrlPreviewPrint1").agRaisePreview()).Single()
            Finally
                f.Close()
            End Try
            ' les cotisations de 2025 (archive) et de 2026 (écritures et brouillard), leur évolution ; les honoraires de 2026 seuls
            Dim comptes = Lignes(lr)
            Dim cotisations = comptes.Single(Function(r) r("CODE") = "646000")
            Assert.Equal({"1000", "1250", "25,00"}, {CStr(cotisations("MT1")), CStr(cotisations("MT2")), CStr(cotisations("RATIO"))})
            Assert.Equal({0.0, 280.0}, {CDbl(comptes.Single(Function(r) r("CODE") = "700000")("MT1")), CDbl(comptes.Single(Function(r) r("CODE") = "700000")("MT2"))})
            Assert.Equal("Exercices 2025 et 2026 - période du 01/01 au 31/12", lr.GetParameters()("TITRE2").Values(0))
            Assert.Equal(1000.0, CDbl(Lignes(fevrier).Single(Function(r) r("CODE") = "646000")("MT2")))
            Assert.Equal("Exercices 2023 et 2024 - période du 01/01 au 29/02", fevrier.GetParameters()("TITRE2").Values(0))
        Finally
            For Each archive In archives
                Directory.Delete(archive, True)
            Next
        End Try
    End Sub

End Class
