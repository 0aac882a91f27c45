' Sets up report display: InitialiserReportViewer applies the zoom and display mode stored on
' iUtilisateur, ChargerParametresStandard fills the three standard report parameters, and
' InitialiserFenetreReport sizes, titles and maximizes the hosting form.
' EnregistrerParametresReportviewer writes zoom changes back to iUtilisateur and to the parameter
' store, so the next viewer set up with InitialiserReportViewer opens with the same zoom.
Imports System.Windows.Forms

Public Module OutilsReport

    ' Modes d'impression Etats
    Public Enum eModeImpression
        Apercu = 1
        Impression = 2
    End Enum

    ' Largeur minimale de l'écran
    Public ReadOnly Property LargeurMiniEcran As Integer
        Get
            ' 1024 * 0.77 is 788.48, which CInt rounds to 788 pixels; used as the minimum form
            ' width.
            Return CInt(1024 * 0.77)
        End Get
    End Property

    ' Initialiser la fenêtre ReportViewer
    ' --------------------------------------------------------------------
    <CLSCompliant(False)> Public Sub InitialiserReportViewer(rv As Microsoft.Reporting.WinForms.ReportViewer)
        rv.ShowBackButton = False
        rv.ShowDocumentMapButton = False
        rv.SetDisplayMode(iUtilisateur.ReportMode)
        rv.ZoomMode = iUtilisateur.ReportZoomMode
        rv.ZoomPercent = iUtilisateur.ReportZoomPercent
        rv.ShowProgress = True
    End Sub

    ' --------------------------------------------------------------------
    Private Function TitreFenetre(rv As Microsoft.Reporting.WinForms.ReportViewer) As String
        ' With exactly four dot-separated parts, as in "A.B.Name.rdlc", only the third part
        ' ("Name") goes into the title; any other shape shows the whole resource name.
        Dim chaines As String() = rv.LocalReport.ReportEmbeddedResource.Split(".")
        If chaines.Length = 4 Then
            TitreFenetre = Ressources.LireChaine("TitreRpt", False) & " - " & chaines(2)
        Else
            TitreFenetre = Ressources.LireChaine("TitreRpt", False) & " - " & rv.LocalReport.ReportEmbeddedResource
        End If
    End Function

    ' Charger les paramètres standards du report
    ' --------------------------------------------------------------------
    <CLSCompliant(False)> Public Sub ChargerParametresStandard(ByRef rp() As Microsoft.Reporting.WinForms.ReportParameter)
        ' The caller must pass an array with at least three slots; indexes 0 to 2 are overwritten
        ' here.
        rp(0) = New Microsoft.Reporting.WinForms.ReportParameter("VERSION", "VALREREN (W " & GetApplicationVersion(iSysteme.ExecutableAg, False, False, False) & ")")
        rp(1) = New Microsoft.Reporting.WinForms.ReportParameter("UTILISATEUR", iUtilisateur.Nom)
        If iUtilisateur.PointsDeSuite Then
            ' A space followed by 300 dots, or an empty string when PointsDeSuite is off.
            rp(2) = New Microsoft.Reporting.WinForms.ReportParameter("POINTS", " " & New String(".", 300))
        Else
            rp(2) = New Microsoft.Reporting.WinForms.ReportParameter("POINTS", "")
        End If
    End Sub

    ' Enregistrer les caractéristiques de l'affichage report
    ' ------------------------------------------------------------------------------------
    <CLSCompliant(False)> Public Sub EnregistrerParametresReportviewer(rv As Microsoft.Reporting.WinForms.ReportViewer)
        Dim rp1%, rp2%
        rp1 = rv.ZoomMode
        rp2 = rv.ZoomPercent

        ' Only a changed zoom mode is saved, and the cached value on iUtilisateur is updated too,
        ' so both stay in step.
        If rv.ZoomMode <> iUtilisateur.ReportZoomMode Then
            iUtilisateur.ReportZoomMode = rv.ZoomMode
            Params.SauverParametre(iUtilisateur.Base, "agfsys6", "VAF", "REPORTZOOMMODE", CInt(rv.ZoomMode), Double.MinValue, Nothing, Nothing, Nothing)
        End If

        ' Same rule for the zoom percentage: unchanged values are not written back.
        If rv.ZoomPercent <> iUtilisateur.ReportZoomPercent Then
            iUtilisateur.ReportZoomPercent = rv.ZoomPercent
            Params.SauverParametre(iUtilisateur.Base, "agfsys6", "VAF", "REPORTZOOMPERCENT", rv.ZoomPercent, Double.MinValue, Nothing, Nothing, Nothing)
        End If

    End Sub

    ' Initialiser la fenêtre report
    ' ------------------------------------------------------------------------------------
    <CLSCompliant(False)> Public Sub InitialiserFenetreReport(f As System.Windows.Forms.Form, rv As Microsoft.Reporting.WinForms.ReportViewer)

        ' Largeur mini
        f.MinimumSize = New System.Drawing.Size(LargeurMiniEcran, 0)
        f.Icon = iSysteme.MainForm.Icon

        ' Augmenter la largeur de la fenêtre
        OutilsEcran.ChangerTaille(f, True, False)

        ' Titre de la fenêtre
        f.Text = TitreFenetre(rv)

        ' Modifier l'état de la fenêtre
        f.WindowState = FormWindowState.Maximized

        f.MaximizeBox = True
        ' Lets the pending resize and maximize messages be processed before the caller goes on.
        Application.DoEvents()

    End Sub



End Module
