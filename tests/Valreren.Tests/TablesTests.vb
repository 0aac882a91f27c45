Imports Valreren.Kernel
Imports Valreren.Skin1

''' <summary>
''' Les tables tenues par leur propre écran : l'impression de la table des noms de patients, les comptes de
''' trésorerie, les écritures-types, le lexique des mots-clés. Chaque test remet la base livrée à la fin.
''' </summary>
<Collection("Programme")>
Public Class TablesTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Params.iSysteme.MainForm.Hide()
        Programme.RemettreBaseLivree()
    End Sub

    ''' <summary>Tape un texte dans la zone d'un contrôle de saisie et termine la saisie, comme en sortant de la zone.</summary>
    Private Shared Sub Saisir(ByVal f As Control, ByVal nom As String, ByVal texte As String)
        Dim c = Zone(Of Control)(f, nom)
        If TypeOf c.Controls("Saisie") Is ComboBox Then
            ' un compte de trésorerie se choisit dans la liste
            With CType(c.Controls("Saisie"), ComboBox)
                .SelectedItem = .Items.Cast(Of String).First(Function(i) i.StartsWith(texte & " "))
            End With
        Else
            c.Controls("Saisie").Text = texte
        End If
        CType(c, OutilsEcran.IControleAg).agVerifierSaisie(True)
    End Sub

    <Fact>
    Public Sub La_table_des_noms_de_patients_imprime_les_patients_non_supprimes_par_ordre_alphabetique()
        frmListePatients.SupprimerPatient(OutilsBD.LireElement("select ID from agfnom where NOM = 'Martin Jeanne'", Params.iUtilisateur.Base))
        Dim f As New frmListePatients(450, "", frmListePatients.eMode.FichierPatients)
        f.Show()
        Try
            Dim lr = DeclarationTests.Etats(Sub() Zone(Of ctrlPreviewPrint)(f, "CtrlPreviewPrint1").agRaisePreview()).Single()
            Assert.Equal({"Bernard Luc", "Durand Paul", "Petit Louise"}, DeclarationTests.Lignes(lr).Select(Function(r) CStr(r("NOM"))))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Un_compte_de_tresorerie_modifie_change_son_solde_et_celui_du_compte_de_l_exploitant()
        Dim f = Ouvrir(New frmCompteTresorerie)
        Try
            Saisir(f, "ctrlCODE", "2")
            Zone(Of ctrlSaisie)(f, "ctrlLIB").agValue = "CCP La Poste"
            Zone(Of ctrlMontant)(f, "ctrlMONTANT").agValue = 300
            Assert.Empty(Dialogues.Pendant(Sub() Zone(Of Button)(Zone(Of Control)(f, "ctrlDeuxBoutons1"), "btn1").PerformClick()))
        Finally
            f.Close()
        End Try
        ' la fermeture recharge les comptes pour les autres écrans ; l'exploitant : 150 + 2 500 + 300
        Assert.Equal("CCP La Poste", Params.iCompta.ComptesTresorerie(2).Libelle)
        Assert.Equal(300.0, Params.iCompta.ComptesTresorerie(2).SoldeDebutExEnEuros)
        Assert.Equal(2950.0, OutilsBD.LireElement("select soldini from agfplc where code = '880000'", Params.iUtilisateur.Base, Nothing))
    End Sub

    <Fact>
    Public Sub Une_ecriture_type_creee_s_imprime_puis_se_supprime()
        Dim f = Ouvrir(New frmEcritureType)
        Try
            ' renommée puis enregistrée en passant à la suivante, une autre choisie ensuite s'affiche bien
            Saisir(f, "ctrlLIB", "Abonnement téléphonique")
            Saisir(f, "ctrlLIB", "Zz abonnement")
            Assert.Single(Dialogues.Pendant(Sub() Zone(Of Button)(f, "btnNext").PerformClick(), DialogResult.Yes))
            Zone(Of Button)(Zone(Of Control)(f, "CtrlTroisBoutons1"), "btn3").PerformClick()
            ' tapée puis quittée, comme d'une tabulation
            Zone(Of ctrlListe)(f, "ctrlLIB").Controls("Saisie").Text = "Loyer du cabinet"
            OutilsEcran.TerminerSaisie(f)
            Assert.Equal({"Loyer du cabinet", "850"}, {Zone(Of ctrlListe)(f, "ctrlLIB").agValue, CStr(Zone(Of ctrlMontant)(f, "ctrlMTE").agValue)})
            Zone(Of Button)(Zone(Of Control)(f, "CtrlTroisBoutons1"), "btn3").PerformClick()

            Saisir(f, "ctrlLIB", "Abonnement internet")
            Zone(Of ctrlMontant)(f, "ctrlMTE").agValue = 29.99
            Saisir(f, "ctrlCPT", "626000")
            Saisir(f, "CtrlCTP", "1")
            Saisir(f, "ctrlPCT", "100")
            Dim enregistrer = Sub() Zone(Of Button)(Zone(Of Control)(f, "CtrlTroisBoutons1"), "btn1").PerformClick()
            Assert.Empty(Dialogues.Pendant(enregistrer))
            Dim ligne = OutilsBD.LireLigne("select * from agflib where LIB = 'Abonnement internet'", Params.iUtilisateur.Base)
            Assert.Equal({"29.99", "626000", "1", "100", "D", "2"}, {"MTE", "CPT", "CTP", "PCT", "TYP", "MON"}.Select(Function(c) Convert.ToString(ligne(c), Globalization.CultureInfo.InvariantCulture)))

            Dim lr = DeclarationTests.Etats(Sub() Zone(Of ctrlPreviewPrint)(f, "CtrlPreviewPrint1").agRaisePreview()).Single()
            Assert.Equal({"Abonnement internet", "Loyer du cabinet", "Zz abonnement"}, DeclarationTests.Lignes(lr).Select(Function(r) CStr(r("LIB"))))

            ' choisie de nouveau, elle est supprimée après confirmation
            Saisir(f, "ctrlLIB", "abonnement internet")
            Assert.Equal(29.99, Zone(Of ctrlMontant)(f, "ctrlMTE").agValue)
            Assert.Equal({Ressources.LireChaine("Msg000036").Replace("%1", "Abonnement internet")}, Dialogues.Pendant(Sub() Zone(Of Button)(Zone(Of Control)(f, "CtrlTroisBoutons1"), "btn2").PerformClick()))
            Assert.Equal(2, OutilsBD.CompterElements("select * from agflib", Params.iUtilisateur.Base))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Un_mot_cle_ajoute_au_lexique_s_y_retrouve_puis_se_supprime()
        Dim f As New frmLexique(450, "", frmLexique.eMode.Fichier, Nothing)
        f.Show()
        Try
            Dim nouveau = Sub() Zone(Of Button)(f, "ButtonNouveau").PerformClick()
            ' un mot déjà au lexique est refusé, quelle que soit sa casse
            Assert.Equal({Ressources.LireChaine("ErrAjoutMC3", False)}, DeclarationTests.Repondre(nouveau, "loyer"))
            Assert.Empty(DeclarationTests.Repondre(nouveau, "Ordonnance"))
            Assert.Equal(1, OutilsBD.CompterElements("select * from agflex where MOT = 'Ordonnance'", Params.iUtilisateur.Base))
            ' la liste rechargée montre le mot choisi, sous l'onglet de sa lettre
            Dim liste = Zone(Of DataGridView)(f, "liste")
            Assert.Equal("Ordonnance", liste.SelectedRows(0).Cells(2).Value)
            Assert.Contains("O", Zone(Of TabControl)(f, "TabControl1").TabPages.Cast(Of TabPage).Select(Function(p) p.Text))

            Assert.Equal({Ressources.LireChaine("Msg000090").Replace("%MC", "Ordonnance")}, Dialogues.Pendant(Sub() Zone(Of Button)(f, "ButtonSupprimer").PerformClick()))
            Assert.Equal(0, OutilsBD.CompterElements("select * from agflex where MOT = 'Ordonnance'", Params.iUtilisateur.Base))
            Assert.Equal(5, liste.Rows.Count)
        Finally
            f.Close()
        End Try
    End Sub

End Class
