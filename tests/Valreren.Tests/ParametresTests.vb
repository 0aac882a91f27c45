Imports System.IO
Imports Valreren.Kernel
Imports Valreren.Skin1

''' <summary>
''' L'écran des paramètres utilisateur : ce qu'il enregistre est relu par Params au chargement suivant.
''' Chaque test part de la base livrée de l'utilisateur 0 et la remet en place à la fin.
''' </summary>
<Collection("Programme")>
Public Class ParametresTests
    Inherits SurLaBaseLivree

    Public Overrides Sub Dispose()
        Dim cmd As New OleDb.OleDbCommand("update agfuser set mot = null, med = null where num = 0", Params.iSysteme.Base)
        cmd.ExecuteNonQuery()
        MyBase.Dispose()
    End Sub

    ''' <summary>Ouvre l'écran, applique les changements et clique sur OK ; rend les messages affichés.</summary>
    Private Shared Function Enregistrer(ByVal changer As Action(Of frmParametres)) As List(Of String)
        Dim f As New frmParametres
        f.Show()
        changer(f)
        Dim messages = Dialogues.Pendant(Sub() Zone(Of Button)(f, "btn1").PerformClick())
        f.Close()
        Return messages
    End Function

    <Fact>
    Public Sub Les_parametres_enregistres_sont_relus_au_chargement_et_les_mots_de_passe_chiffres()
        Dim couleur As Drawing.Color = Drawing.Color.FromArgb(255, 10, 120, 200)
        Assert.Empty(Enregistrer(Sub(f)
                                     Zone(Of CheckBox)(f, "cbESCQ").Checked = False
                                     Zone(Of CheckBox)(f, "edchq").Checked = True
                                     Zone(Of ctrlCpteTres)(f, "CtrlCpteTres1").agValue = "2"
                                     Zone(Of ctrlListe)(f, "ctrlAPPEXP").agValue = "851800"
                                     Zone(Of ctrlMontant)(f, "cCOE").agValue = 1.5
                                     Zone(Of RadioButton)(f, "rbREFN").Checked = True
                                     Zone(Of TextBox)(f, "tbMDPG").Text = "SECRET"
                                     f.GetType().GetField("m_couleurEcrans", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, couleur)
                                 End Sub))
        ' en mémoire tout de suite, là où les écrans les lisent
        Assert.False(Params.iEcran.QuitterSurEsc)
        Assert.Equal("851800", Params.iCompta.DefExploitantApport)
        Dim mot As String = OutilsBD.LireElement("select mot from agfuser where num = 0", Params.iSysteme.Base, Nothing)
        Assert.NotEqual("SECRET", mot)
        Assert.Equal("SECRET", Protection.DeCrypter(mot, True))

        ' et relus par Params au chargement suivant
        Assert.True(Params.ChargerParametresUtilisateur(0))
        Assert.False(Params.iEcran.QuitterSurEsc)
        Assert.Equal(couleur.ToArgb(), Params.iEcran.CouleurEcrans.ToArgb())
        Assert.Equal("851800", Params.iCompta.DefExploitantApport)
        Assert.Equal(1.5, Params.iCompta.DefCoef)
        Assert.False(Params.iCompta.SaisieRef)
        Assert.Equal("SECRET", Protection.DeCrypter(Params.iUtilisateur.MdpGeneral, True))
        Assert.Equal("2", Params.LireParametre(Params.iUtilisateur.Base, "agfsys6", "VAF", "DEFCOMPTETRESORERIECHQ", Params.TypeParametre.Texte))
        Assert.Equal(1, Params.LireParametre(Params.iUtilisateur.Base, "agfsys6", "VAF", "PASBORDEREAUCHQ"))

        ' l'écran rouvert les affiche
        Dim f2 As New frmParametres
        f2.Show()
        Assert.False(Zone(Of CheckBox)(f2, "cbESCQ").Checked)
        Assert.Equal("851800", Zone(Of ctrlListe)(f2, "ctrlAPPEXP").agValue)
        Assert.Equal("SECRET", Zone(Of TextBox)(f2, "tbMDPG").Text)
        Assert.Equal("1,5", Zone(Of TextBox)(Zone(Of ctrlMontant)(f2, "cCOE"), "Saisie").Text)
        f2.Close()
    End Sub

    ''' <summary>Tape un code dans une zone liste et termine la saisie, comme en la quittant.</summary>
    Private Shared Sub Taper(ByVal c As ctrlListe, ByVal code As String)
        Zone(Of TextBox)(c, "Saisie").Text = code
        c.agVerifierSaisie(True)
    End Sub

    <Fact>
    Public Sub Le_compte_livre_des_tiers_payants_est_admis_par_les_parametres_et_la_saisie_des_actes()
        ' la zone du compte de tiers payant refuse un compte de recettes, admet le compte livré, et OK enregistre
        Assert.Empty(Enregistrer(Sub(f)
                                     Dim c = Zone(Of ctrlListe)(f, "cCPTTIE")
                                     Taper(c, "700000")
                                     Assert.Equal(Ressources.LireChaine("ErrCodeInconnu"), CType(f.GetType().GetProperty("ErrorProvider1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), ErrorProvider).GetError(c))
                                     Taper(c, "900000")
                                     Zone(Of CheckBox)(f, "cbESCQ").Checked = False
                                 End Sub))
        Assert.False(Params.iEcran.QuitterSurEsc)
        Assert.Equal("900000", Params.iCompta.DefCompteTP)

        ' un acte en tiers payant va sur ce compte, en trésorerie 9
        Dim a As New frmSaisieActes(New Date(2026, 2, 9), 0, -1)
        a.Show()
        Zone(Of ctrlSaisie)(a, "cLIB").agValue = "Bernard Luc"
        Taper(Zone(Of ctrlListe)(a, "cTIE"), "CPAM")
        Dim messages = Dialogues.Pendant(Sub() a.GetType().GetMethod("CtrlEnregistrerAnnuler1_agEnregistrerclick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(a, Nothing))
        a.Close()
        Assert.Empty(messages)
        Assert.Equal(1, OutilsBD.CompterElements("select * from agfbro where DAT = " & OutilsConv.Date2DateSQL(New Date(2026, 2, 9)) & " and CPT = '900000' and CTP = '9' and TIE = 'CPAM'", Params.iUtilisateur.Base))
    End Sub

    <Fact>
    Public Sub Les_montants_en_francs_s_affichent_quand_l_utilisateur_le_demande()
        Dim s As New frmSaisieDepensesRecettes(frmSaisieDepensesRecettes.eMODE.Depenses, New Date(2026, 2, 9), 0, -1)
        s.Show()
        Dim montant = Zone(Of ctrlMontant)(s, "cMTE")
        montant.agValue = 100
        Assert.False(Zone(Of Label)(montant, "lblConversion").Visible)
        Assert.Empty(Enregistrer(Sub(f) Zone(Of CheckBox)(f, "cbACF").Checked = True))
        montant.agValue = 100
        Assert.True(Zone(Of Label)(montant, "lblConversion").Visible)
        Assert.Equal(Format(655.957, "0.00") & " F", Zone(Of Label)(montant, "lblConversion").Text)
        s.Close()
    End Sub

    <Fact>
    Public Sub Un_compte_saisi_inconnu_garde_l_ecran_ouvert_et_n_enregistre_rien()
        Dim f As New frmParametres
        f.Show()
        Zone(Of TextBox)(Zone(Of ctrlListe)(f, "ctrlAPPEXP"), "Saisie").Text = "999999"
        Zone(Of CheckBox)(f, "cbESCQ").Checked = False
        Assert.Empty(Dialogues.Pendant(Sub() Zone(Of Button)(f, "btn1").PerformClick()))
        Assert.True(f.Visible)
        Assert.Equal("851100", Params.iCompta.DefExploitantApport)
        Assert.True(Params.iEcran.QuitterSurEsc)
        f.Close()
    End Sub

    ''' <summary>
    ''' Tables ▸ Codes actes médicaux : après l'avertissement, l'éditeur des tables ouvert par le menu sur AGFSYS ; un code
    ''' d'acte tapé dans la dernière ligne de la grille et le libellé d'un compte de trésorerie changé sont enregistrés à la
    ''' fermeture, sans les lignes restées vides, et les comptes de trésorerie relus.
    ''' </summary>
    <Fact>
    Public Sub L_editeur_de_tables_ouvert_par_le_menu_enregistre_la_ligne_ajoutee_et_la_ligne_modifiee()
        Using w As New FenetrePrincipale("00")
            Assert.Equal({Ressources.LireChaine("Msg000127")}, Dialogues.Pendant(AddressOf w.Menu("CodesactesMédicauxToolStripMenuItem").PerformClick))
            Dim f = w.Main.MdiChildren.OfType(Of frmMaintenanceModifTable)().Single()
            Dim g = Zone(Of DataGridView)(f, "dgvTable")
            ' la table se charge au premier tic de la minuterie de l'écran
            Dim Fin As Date = Now.AddSeconds(5)
            While g.Rows.Count = 0 And Now < Fin
                Application.DoEvents()
            End While
            Dim Compte As Integer = g.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("CLE").Value = "MOD" And r.Cells("CODE").Value = "2").Index
            Dim Nouvelle As Integer = g.Rows.Count - 1
            For Each Saisie In {({Nouvelle, "CLE", "ACT"}), ({Nouvelle, "CODE", "K"}), ({Nouvelle, "LIBELLE", "Acte en K"}), ({Compte, "LIBELLE", "CCP La Poste"})}
                g.CurrentCell = g(Saisie(1), Saisie(0))
                g.BeginEdit(True)
                g.EditingControl.Text = Saisie(2)
                g.EndEdit()
            Next
            g.CurrentCell = g(0, 0)
            Dim Messages = Dialogues.Pendant(Sub() f.Close())
            Assert.Equal({Ressources.LireChaine("Msg000031").Replace("%TABLE", "AGFSYS").Replace("%1", "1").Replace("%2", "0").Replace("%3", "1")}, Messages)
            Assert.True(f.IsDisposed)
            Assert.Equal(2, OutilsBD.CompterElements("select * from agfsys where CLE = 'ACT' and CODE = 'K' and LIBELLE = 'Acte en K' or CLE = 'MOD' and CODE = '2' and LIBELLE = 'CCP La Poste'", Params.iUtilisateur.Base))
            Assert.Equal("CCP La Poste", Params.iCompta.ComptesTresorerie(2).Libelle)
        End Using
    End Sub

End Class
