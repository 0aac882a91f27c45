' Implements the export form: it offers a list of export file definitions and writes every row of
' AGFBRO and AGFECR to the chosen file as one text line each, then deletes those rows from the
' database. On load, the form picks a default definition from the station parameter
' DEFAUT_FICHIER_EXPORT, falling back to the first AGFPAR code. ActiverBoutons ties the export
' button to whether ctrlFichier holds a value. Exporting moves any existing target file to a .sav
' copy, writes the new file, purges both tables, saves the chosen definition as the new default
' and closes the form.
Imports Valreren.Kernel
Imports Valreren.Kernel.OutilsEcran

Public Class frmExportation

    Inherits modTooltipAide

#Region "Methodes d'événement"

    Public Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Chargement du formulaire
    ''' </summary>

    Private Sub frmExportation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DtDefaut As DataTable
        Dim Fichier As String, Req As String, Rows() As DataRow

        'Initialise tous les tooltips dans la langue de l'utilisateur
        InitialiserModele(ToolTip1, HelpProvider1)

        'Changement du look du form
        ChangerLook(Me, True, True, True)

        ChangerTaille(Me)

        ' Points the form's cancel action at the inner button of ctrlAnnuler, so Escape triggers
        ' the same click that closes the form.
        CancelButton = ctrlAnnuler.Button1
        ChangerTitre(Me, "Titre00079")
        ' Clears any error left on the file selector before the default value is set.
        ErrorProvider1.SetError(ctrlFichier, "")
        ' Copies the composite control's tooltip onto its inner Saisie box, so hovering the text
        ' box shows the same help.
        ToolTip1.SetToolTip(ctrlFichier.Saisie, ToolTip1.GetToolTip(ctrlFichier))

        '----------
        'Recherche du fichier à exporter par défaut
        '----------
        Req = "select * from AGFPAR order by code"
        ' AGFPAR is read ordered by code so that Rows(0) is the lowest code, used as the fallback
        ' default; if the table is empty, ctrlFichier keeps its value and ActiverBoutons decides
        ' the export button from that.
        DtDefaut = LireTable(Req, iUtilisateur.Base)
        If DtDefaut.Rows.Count > 0 Then
            Fichier = LireParametrePoste("DEFAUT_FICHIER_EXPORT", iUtilisateur.Numero)
            If Fichier = "" Then
                ctrlFichier.agValue = DtDefaut.Rows(0).Item("CODE")
            Else
                'Verification de l'existence du fichier par défaut
                Rows = DtDefaut.Select("CODE = '" & Fichier.Replace("'", "''") & "'")
                ' The saved default is used only if it still exists in AGFPAR; quotes were doubled
                ' above so a code containing an apostrophe does not break the filter expression.
                ' For example, a saved code no longer in the table falls back to the first row's
                ' code.
                If Rows.Length > 0 Then
                    ctrlFichier.agValue = Fichier
                Else
                    ctrlFichier.agValue = DtDefaut.Rows(0).Item("CODE")
                End If
            End If
        End If
        ActiverBoutons()
    End Sub

    ''' <summary>
    ''' Passes the tooltip on/off state to the form and to each child control's own ToolTip, since
    ''' those controls do not share ToolTip1.
    ''' </summary>
    Private Sub frmExportation_agTooltipActivationChange1(Etat As Boolean) Handles Me.agTooltipActivationChange
        ToolTip1.Active = Etat
        ctrlExporter.ToolTip1.Active = Etat
        ctrlAnnuler.ToolTip1.Active = Etat
        ctrlSauvegarder.ToolTip1.Active = Etat
        ctrlFichier.ToolTip1.Active = Etat
    End Sub

    ''' <summary>
    ''' KeyDown traitant generique des touches de fonction et tabulations
    ''' </summary>

    Private Sub frmExportation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        TraiterKeyDown(sender, e)
    End Sub

    ''' <summary>
    ''' KeyPress traitant generique des touches de fonction et tabulations
    ''' </summary>

    Private Sub frmExportation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        TraiterKeyPress(sender, e)
    End Sub

    ''' <summary>
    ''' AncErreur is Static, so it keeps the previous error text between calls and lets
    ''' OutilsEcran.Erreur compare the old and new errors for this control; buttons are only
    ''' recomputed when the value actually changed.
    ''' </summary>
    Private Sub ctrlFichier_agSaisieTerminee(Ctrl As Control, Erreur As String, ValeurModifiee As Boolean) Handles ctrlFichier.agSaisieTerminee
        Static AncErreur As String = ""
        OutilsEcran.Erreur(Erreur, AncErreur, ErrorProvider1, Ctrl)
        If ValeurModifiee Then
            ActiverBoutons()
        End If
        AncErreur = Erreur
    End Sub

    Private Sub ctrlAnnuler_agClick() Handles ctrlAnnuler.agClick
        Close()
    End Sub

#End Region

    ''' <summary>
    ''' Activation / désactivation des boutons
    ''' </summary>

    Private Sub ActiverBoutons()
        ' The export button is enabled only when a file definition is selected; an empty value
        ' disables it.
        If ctrlFichier.agValue <> "" Then
            ctrlExporter.Enabled = True
        Else
            ctrlExporter.Enabled = False
        End If
    End Sub

    Private Sub ctrlExporter_agClick() Handles ctrlExporter.agClick
        Dim CheminFic As String, CheminFicSav As String, CheminDir As String
        Dim Message As String
        Dim Fenetre As frmAttendre
        Dim Sw As System.IO.StreamWriter
        Dim Dad As OleDb.OleDbDataAdapter, Dad1 As OleDb.OleDbDataAdapter
        Dim Dt As DataTable
        Dim Req As OleDb.OleDbCommand
        Dim Rowx As DataRow

        'Il faut forcer la saisie ici, sinon, considérant que l'utilisateur appuie
        'quasi maladivement sur F1 pour déclencher une liste de façon réflexe,
        'il est de surcroit assez fréquent que l'utilisateur néglige ensuite d'appuyer
        'sur entrée signifiant ainsi qu'il accepte son erreur !
        ctrlFichier.agObligatoire = True
        ' Validation is forced with the field made mandatory, so a value picked from a list but
        ' never confirmed is still checked before exporting.
        ctrlFichier.agVerifierSaisie(True, True)
        ' Lets pending messages run so the result of the forced validation can reach
        ' ErrorProvider1 before EnErreur inspects the form.
        Application.DoEvents()
        If EnErreur(Me, ErrorProvider1) Then
            MessageErreur("MsgAttention", "Err00044")
            Exit Sub
        End If

        '----------
        'Renommer en .sav le fichier cible si il existe
        '----------
        CheminFic = System.IO.Path.GetFullPath(ctrlFichier.agCheminFichier)
        CheminDir = System.IO.Path.GetDirectoryName(CheminFic)
        CheminFicSav = ""
        ' The backup sits beside the target with the extension replaced: C:\Export\ecr.txt gives
        ' C:\Export\ecr.sav.
        CheminFicSav = CheminDir & "\" & System.IO.Path.GetFileNameWithoutExtension(CheminFic) & ".sav"

        '----------
        'Sauvegarde
        '----------
        If Strings.Left(CheminDir.ToUpper, 2) = "A:" Or Strings.Left(CheminDir.ToUpper, 2) = "B:" Then
            ' Only an information message naming the drive is shown for A: or B: targets; the
            ' export still goes on.
            Message = Ressources.LireChaine("Msg000063")
            MessageInformation("Titre00080", "", "", Message.Replace("%1", Strings.Left(CheminDir.ToUpper, 2)))
        End If
        If Not System.IO.Directory.Exists(CheminDir) Then
            MessageErreur("Titre00079", "Msg000062")
            Exit Sub
        End If

        ' Either the target or its .sav path being in use stops the export before anything is
        ' renamed or written.
        If EnCoursUtilisation(CheminFic) Then Exit Sub
        If EnCoursUtilisation(CheminFicSav) Then Exit Sub

        'S'il existe, renommer le fichier cible avec l'extension SAV.
        If System.IO.File.Exists(CheminFic) Then
            Message = Ressources.LireChaine("Msg000064")
            Message = Message.Replace("%1", CheminFic)
            If Confirmer("", "Titre00079", Message) <> MsgBoxResult.Yes Then
                MessageInformation("Titre00080", "Msg000065")
                Exit Sub
            End If
            ' Copy with overwrite followed by delete acts as a rename that replaces any older .sav
            ' file; it happens before the export confirmation, so declining below still leaves the
            ' original only in the .sav copy.
            System.IO.File.Copy(CheminFic, CheminFicSav, True)
            System.IO.File.Delete(CheminFic)
        End If

        If Confirmer("", "Titre00079", "", "Msg000061") = MsgBoxResult.Yes Then
            Fenetre = OuvrirFenetreAttente("", "Lib00079")
            Journal("Exportation de toutes les ecritures vers '" & CheminFic & "'", True)
            Sw = Nothing

            Try
                ' Append mode is requested, but a file already at this path was moved to the .sav
                ' copy above, so writing normally starts on an empty file; Encoding.Default writes
                ' in the system's ANSI code page.
                Sw = New System.IO.StreamWriter(CheminFic, True, System.Text.Encoding.Default)

                Dad = New OleDb.OleDbDataAdapter("select DAT,RUB,CTP,MTE,PCT,LIB,REF,TYP,ACT,AUT,CPT,TIE,COE,FLA,BQE,GRP,PNT,ENC,MON,RLV " & _
                                                 "from AGFBRO order by DAT,ID", iUtilisateur.Base)
                ' The second query has no BQE, GRP or ENC and forces FLA to '~'. When it fills the
                ' same DataTable, columns are matched by name, so its rows get DBNull in the three
                ' missing columns. All AGFBRO rows come first, then all AGFECR rows, each block
                ' sorted by DAT then ID.
                Dad1 = New OleDb.OleDbDataAdapter("select DAT,RUB,CTP,MTE,PCT,LIB,REF,TYP,ACT,AUT,CPT,TIE,COE,'~' as FLA,PNT,MON,RLV " & _
                                                  "from AGFECR order by DAT,ID", iUtilisateur.Base)
                Dt = New DataTable
                Dad.Fill(Dt)
                Dad1.Fill(Dt)

                ' Each row becomes one line of 20 fields in a fixed order, each formatted by the
                ' kernel helper for the selected file type; commas go only between fields of a
                ' delimited file, none after RLV, then a newline.
                For Each Rowx In Dt.Rows
                    Sw.Write(ExporterDate(ctrlFichier.agTypeFichier, Rowx("DAT")))
                    If ctrlFichier.agTypeFichier = TypeFichierImportExport.AvecDelimiteurs Then Sw.Write(",")
                    Sw.Write(ExporterTexte(ctrlFichier.agTypeFichier, Rowx("RUB"), 2, False))
                    If ctrlFichier.agTypeFichier = TypeFichierImportExport.AvecDelimiteurs Then Sw.Write(",")
                    Sw.Write(ExporterTexte(ctrlFichier.agTypeFichier, Rowx("CTP"), 1, False))
                    If ctrlFichier.agTypeFichier = TypeFichierImportExport.AvecDelimiteurs Then Sw.Write(",")
                    Sw.Write(ExporterMontant(ctrlFichier.agTypeFichier, Rowx("MTE"), 11, 2))
                    If ctrlFichier.agTypeFichier = TypeFichierImportExport.AvecDelimiteurs Then Sw.Write(",")
                    Sw.Write(ExporterMontant(ctrlFichier.agTypeFichier, Rowx("PCT"), 3, 0))
                    If ctrlFichier.agTypeFichier = TypeFichierImportExport.AvecDelimiteurs Then Sw.Write(",")
                    Sw.Write(ExporterTexte(ctrlFichier.agTypeFichier, Rowx("LIB"), 36, False))
                    If ctrlFichier.agTypeFichier = TypeFichierImportExport.AvecDelimiteurs Then Sw.Write(",")
                    Sw.Write(ExporterTexte(ctrlFichier.agTypeFichier, Rowx("REF"), 8, False))
                    If ctrlFichier.agTypeFichier = TypeFichierImportExport.AvecDelimiteurs Then Sw.Write(",")
                    Sw.Write(ExporterTexte(ctrlFichier.agTypeFichier, Rowx("TYP"), 1, False))
                    If ctrlFichier.agTypeFichier = TypeFichierImportExport.AvecDelimiteurs Then Sw.Write(",")
                    Sw.Write(ExporterTexte(ctrlFichier.agTypeFichier, Rowx("ACT"), 8, False))
                    If ctrlFichier.agTypeFichier = TypeFichierImportExport.AvecDelimiteurs Then Sw.Write(",")
                    Sw.Write(ExporterMontant(ctrlFichier.agTypeFichier, Rowx("AUT"), 9, 2))
                    If ctrlFichier.agTypeFichier = TypeFichierImportExport.AvecDelimiteurs Then Sw.Write(",")
                    Sw.Write(ExporterTexte(ctrlFichier.agTypeFichier, Rowx("CPT"), 6, False))
                    If ctrlFichier.agTypeFichier = TypeFichierImportExport.AvecDelimiteurs Then Sw.Write(",")
                    Sw.Write(ExporterTexte(ctrlFichier.agTypeFichier, Rowx("TIE"), 8, False))
                    If ctrlFichier.agTypeFichier = TypeFichierImportExport.AvecDelimiteurs Then Sw.Write(",")
                    Sw.Write(ExporterMontant(ctrlFichier.agTypeFichier, Rowx("COE"), 6, 1))
                    If ctrlFichier.agTypeFichier = TypeFichierImportExport.AvecDelimiteurs Then Sw.Write(",")
                    Sw.Write(ExporterTexte(ctrlFichier.agTypeFichier, Rowx("FLA"), 1, True))
                    If ctrlFichier.agTypeFichier = TypeFichierImportExport.AvecDelimiteurs Then Sw.Write(",")
                    Sw.Write(ExporterTexte(ctrlFichier.agTypeFichier, Rowx("BQE"), 8, False))
                    If ctrlFichier.agTypeFichier = TypeFichierImportExport.AvecDelimiteurs Then Sw.Write(",")
                    Sw.Write(ExporterOuiNon(ctrlFichier.agTypeFichier, Rowx("GRP")))
                    If ctrlFichier.agTypeFichier = TypeFichierImportExport.AvecDelimiteurs Then Sw.Write(",")
                    Sw.Write(ExporterTexte(ctrlFichier.agTypeFichier, Rowx("PNT"), 1, True))
                    If ctrlFichier.agTypeFichier = TypeFichierImportExport.AvecDelimiteurs Then Sw.Write(",")
                    Sw.Write(ExporterDate(ctrlFichier.agTypeFichier, Rowx("ENC")))
                    If ctrlFichier.agTypeFichier = TypeFichierImportExport.AvecDelimiteurs Then Sw.Write(",")
                    Sw.Write(ExporterMontant(ctrlFichier.agTypeFichier, Rowx("MON"), 1, 0))
                    If ctrlFichier.agTypeFichier = TypeFichierImportExport.AvecDelimiteurs Then Sw.Write(",")
                    Sw.Write(ExporterDate(ctrlFichier.agTypeFichier, Rowx("RLV")))
                    Sw.Write(vbNewLine)
                Next

                ' The file is flushed before the purge, and the purge sits inside the Try, so any
                ' write or query failure jumps to the Catch and the table rows are not deleted.
                Sw.Flush()

                'Purge
                Req = New OleDb.OleDbCommand("delete from AGFBRO", iUtilisateur.Base)
                Req.ExecuteNonQuery()
                Req = New OleDb.OleDbCommand("delete from AGFECR", iUtilisateur.Base)
                Req.ExecuteNonQuery()
            Catch ex As Exception
                AfficherException(ex)
            Finally
                ' Any error from closing the writer is swallowed, including when the writer was
                ' never created because the constructor failed.
                Try
                    Sw.Close()
                Catch ex As Exception
                End Try
            End Try

            ' The wait window is closed after both a successful export and one whose exception was
            ' already shown.
            FermerFenetreAttente(Fenetre)
        Else
            MessageInformation("Titre00080", "Msg000065")
        End If

        '----------
        'Sauver le fichier par défaut
        '----------
        SauverParametrePoste("DEFAUT_FICHIER_EXPORT", ctrlFichier.agValue, iUtilisateur.Numero)
        ' The chosen definition is saved as the station default and the form closes whether the
        ' export ran, failed or was declined.
        Close()
    End Sub

    ''' <summary>
    ''' The form hides itself, marks a backup as running in iSysteme and opens frmSauvegarde in the
    ''' same MDI parent. It reappears once AttendreFinSauvegarde returns, and any exception is shown
    ''' rather than propagated.
    ''' </summary>
    Private Sub ctrlSauvegarder_agClick() Handles ctrlSauvegarder.agClick
        Dim Fen As frmSauvegarde
        Try
            Fen = New frmSauvegarde
            Fen.MdiParent = MdiParent
            iSysteme.SauvegardeEnCours = True
            Visible = False
            Fen.Show()
            AttendreFinSauvegarde(1)
            Visible = True
        Catch ex As Exception
            AfficherException(ex)
        End Try
    End Sub

End Class
