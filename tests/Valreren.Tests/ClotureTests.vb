Imports System.IO
Imports Valreren.Kernel
Imports Valreren.Skin1

''' <summary>
''' La clôture annuelle (frmCloture) sur le jeu d'essai de l'utilisateur 0, menée comme l'utilisateur la
''' mène ; chaque test part de la base livrée et la remet en place à la fin.
''' </summary>
<Collection("Programme")>
Public Class ClotureTests
    Inherits SurLaBaseLivree

    Private Shared Function Lire(ByVal sql As String) As Object
        Return OutilsBD.LireElement(sql, Params.iUtilisateur.Base, Nothing)
    End Function

    <Fact>
    Public Sub La_cloture_reporte_les_soldes_et_ouvre_l_exercice_suivant()
        Dim f As New frmCloture
        f.Show()
        Dim suivant = Zone(Of Button)(f, "btnSuiv")
        suivant.PerformClick()
        For i As Integer = 1 To 5
            Zone(Of RadioButton)(f, "rb" & i & "o").PerformClick()
        Next
        Do While Not Zone(Of Button)(f, "btnCloture").Visible
            suivant.PerformClick()
        Loop
        Zone(Of RadioButton)(f, "rbbakn").PerformClick()
        ' confirmation de la clôture : Oui ; impression du journal de clôture : Non
        Dim messages = Dialogues.Pendant(Sub() Zone(Of Button)(f, "btnCloture").PerformClick(), DialogResult.Yes, DialogResult.No)
        Assert.Equal({Ressources.LireChaine("Msg000082", False).Replace("%EX", "2026").Replace("%ARC", Ressources.LireChaine("Lib00115", False)),
                      Ressources.LireChaine("Msg000084", False)}, messages)

        ' exercice suivant ; soldes de trésorerie : caisse 150 + 60, banque 2500 - 1250 - 320 + 500 + 120
        Assert.Equal(2027, Params.iUtilisateur.ExerciceEC)
        Assert.Equal(210.0, Lire("select montant from agfsys where cle = 'MOD' and code = '0'"))
        Assert.Equal(1550.0, Params.iCompta.ComptesTresorerie(1).SoldeDebutExEnEuros)
        ' compte de l'exploitant : 2650 + résultat (60 + 120 - 1250 - 320) + apport 500 ; apport soldé
        Assert.Equal(1760.0, Lire("select soldini from agfplc where code = '880000'"))
        Assert.Equal(0.0, Lire("select soldini from agfplc where code = '851100'"))
        ' écritures de l'exercice supprimées, les non pointées gardées pour le rapprochement
        Assert.Equal(0, OutilsBD.CompterElements("select ID from agfecr", Params.iUtilisateur.Base))
        Assert.Equal(3, OutilsBD.CompterElements("select ID from agfrap", Params.iUtilisateur.Base))
        ' l'utilisateur 0 (et la version de démonstration) n'archive pas
        Assert.False(Directory.Exists(Path.Combine(Programme.Dossier, "00", "2026")))
        Assert.True(Params.ChargerParametresUtilisateur(0))
        Assert.Equal(2027, Params.iUtilisateur.ExerciceEC)
    End Sub

End Class
