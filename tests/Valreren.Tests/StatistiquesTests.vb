Imports Valreren.Kernel
Imports Valreren.Skin1

''' <summary>
''' Les statistiques des actes sur le jeu d'essai (janvier 2026 : consultations C et visites V, au
''' brouillard et validées), atteintes par les écrans que leurs menus ouvrent.
''' </summary>
<Collection("Programme")>
Public Class StatistiquesTests

    Private Shared Function Zone(Of T As Control)(ByVal f As Control, ByVal nom As String) As T
        Return DirectCast(f.Controls.Find(nom, True)(0), T)
    End Function

    ''' <summary>Fait l'action ; la fenêtre des totaux qu'elle ouvre en modal est lue (ses lignes) puis fermée.</summary>
    Private Shared Function Totaux(ByVal Action As Action) As String()
        Dim lignes As String() = Nothing
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f In Application.OpenForms.OfType(Of frmTotaux)().ToList()
                                   lignes = CType(Zone(Of DataGridView)(f, "dg").DataSource, DataTable).Rows.Cast(Of DataRow)() _
                                       .Select(Function(r) String.Join("|", r.ItemArray)).ToArray()
                                   f.Close()
                               Next
                           End Sub
        t.Start()
        Try
            Action()
        Finally
            t.Stop()
        End Try
        Return lignes
    End Function

    <Fact>
    Public Sub Le_cumul_des_actes_par_type_d_acte_donne_nombre_coefficients_et_montant_de_la_periode()
        Dim f As New frmEditionSelectionDates(frmEditionSelectionDates.eMode.CumulActesParType, "rptTitre00013")
        f.Show()
        Dim Apercu = Sub(d1 As Date, d2 As Date)
                         Zone(Of ctrlDate)(f, "DateDeb").agDateValue = d1
                         Zone(Of ctrlDate)(f, "DateFin").agDateValue = d2
                         Zone(Of ctrlPreviewPrint)(f, "CtrlPreviewPrint1").agRaisePreview()
                     End Sub
        Try
            ' janvier : C, 3 au brouillard et 1 validée de coefficient 2 ; V, 1 au brouillard
            Assert.Equal({"C Consultation|4|5|150", "V Visite à domicile|1|1|40", "Total|5|6|190"},
                         Totaux(Sub() Apercu(New Date(2026, 1, 1), New Date(2026, 1, 31))))

            Dim messages = Dialogues.Pendant(Sub() Assert.Null(Totaux(Sub() Apercu(New Date(2026, 5, 1), New Date(2026, 5, 31)))))
            Assert.Equal({Ressources.LireChaine("ErrRptNoRecord")}, messages)

            ' la fin avant le début est refusée : l'aperçu reste fermé
            Dialogues.Pendant(Sub() Assert.Null(Totaux(Sub() Apercu(New Date(2026, 1, 31), New Date(2026, 1, 1)))))
            Assert.False(Zone(Of ctrlPreviewPrint)(f, "CtrlPreviewPrint1").agPreviewActif)
        Finally
            f.Close()
        End Try
    End Sub

End Class
