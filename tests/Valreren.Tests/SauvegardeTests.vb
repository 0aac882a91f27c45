Imports System.Globalization
Imports System.IO
Imports Valreren.Kernel

''' <summary>
''' Every test in the "Programme" collection uses the same program database and Params state, and
''' xUnit runs the tests of one collection one after another, never side by side.
''' </summary>
<Collection("Programme")>
Public Class SauvegardeTests

    ''' <summary>
    ''' Counts the rows the query returns on the database of the user now loaded in Params, so after
    ''' a switch of user it counts in the other database.
    ''' </summary>
    Private Shared Function Compter(ByVal Sql As String) As Integer
        Return OutilsBD.CompterElements(Sql, Params.iUtilisateur.Base)
    End Function

    ''' <summary>
    ''' Runs a statement straight on the loaded user's connection, to set up or clean up a test; the
    ''' SQL is built by concatenation, so values put into it must not contain a quote.
    ''' </summary>
    Private Shared Sub Executer(ByVal Sql As String)
        Call New OleDb.OleDbCommand(Sql, Params.iUtilisateur.Base).ExecuteNonQuery()
    End Sub

    <Fact>
    Public Sub La_sauvegarde_en_dossier_et_dans_Valreren_zip_rend_les_ecritures_supprimees()
        ' The backup folder is deleted and made again empty, so files left by an earlier run
        ' cannot satisfy the checks that follow.
        Dim Dossier As String = Path.Combine(Programme.Dossier, "sauvegarde")
        If Directory.Exists(Dossier) Then Directory.Delete(Dossier, True)
        Directory.CreateDirectory(Dossier)
        Dim Nombre As Integer = Compter("select * from agfbro")
        ' Dialogues.Pendant runs the code and collects the messages shown; an empty result means
        ' neither backup, uncompressed (False) then compressed (True), displayed anything.
        Assert.Empty(Dialogues.Pendant(Sub()
                                           uiSauvegardeRestauration.Sauvegarder(Dossier, False)
                                           uiSauvegardeRestauration.Sauvegarder(Dossier, True)
                                       End Sub))
        ' The uncompressed backup puts the user database in a subfolder named by the two-digit
        ' user number, 00 for user 0.
        Assert.True(File.Exists(Path.Combine(Dossier, "00", "valreren.mdb")))
        ' La restauration compressée lit Valreren.zip\Valreren\NN et copie dans Application.StartupPath, qui est ici le
        ' dossier de l'hôte des tests : elle n'est pas jouée ici, seul le contenu du zip est vérifié.
        Using Zip As New ICSharpCode.SharpZipLib.Zip.ZipFile(Path.Combine(Dossier, "Valreren.zip"))
            ' Zip entry names use forward slashes, so the entry is looked up with "/" even on
            ' Windows.
            Assert.Contains("Valreren/00/valreren.mdb", Zip.Cast(Of ICSharpCode.SharpZipLib.Zip.ZipEntry).Select(Function(e) e.Name))
        End Using
        ' Emptying the brouillard gives the restore something visible to undo; the row count taken
        ' earlier must come back.
        Executer("delete from agfbro")
        ' la restauration vérifie ensuite la structure de la base restaurée (StructureBase, DAO)
        Assert.Empty(Dialogues.Pendant(Sub() uiSauvegardeRestauration.Restaurer(Dossier, False)))
        Assert.Equal(Nombre, Compter("select * from agfbro"))
        ' un dossier sans sauvegarde de l'utilisateur est refusé avec le message du programme
        Dim Vide As String = Path.Combine(Dossier, "vide")
        Directory.CreateDirectory(Vide)
        ' The expected text is Err00036 with %1 replaced by the folder, a separator and "00\",
        ' which is where the restore looks for user 0's backup.
        Assert.Equal({Ressources.LireChaine("Err00036").Replace("%1", Vide & Path.DirectorySeparatorChar & "00\")}, Dialogues.Pendant(Sub() uiSauvegardeRestauration.Restaurer(Vide, False)))
    End Sub

    ''' <summary>
    ''' Système ▸ Sauvegarde des données, non compressée, dans le dossier du programme (son chemin écrit avec "\" comme
    ''' Params le construit) : refusée avec le message du programme, la base de l'utilisateur reste en place. Un dossier
    ''' de sauvegarde qui n'existe plus est refusé de même, sans autre question.
    ''' </summary>
    <Fact>
    Public Sub La_sauvegarde_dans_le_dossier_du_programme_est_refusee_et_ne_touche_pas_la_base()
        ' The system row NUM = 0 and the executable path are saved here so the Finally block can
        ' put them back for the other tests of the collection.
        Dim Executable As String = Params.iSysteme.ExecutableAg, Avant As DataRow = OutilsBD.LireLigne("select CHOIX, TXT from agfuser where NUM = 0", Params.iSysteme.Base)
        Dim Nombre As Integer = Compter("select * from agfbro")
        ' CHOIX 2 and TXT set to the program folder make the saved backup target the program's own
        ' folder.
        Call New OleDb.OleDbCommand("update agfuser set CHOIX = 2, TXT = '" & Programme.Dossier & "' where NUM = 0", Params.iSysteme.Base).ExecuteNonQuery()
        ' The path is joined with "\" so it matches the form Params builds, and the program sees
        ' the backup folder as its own folder.
        Params.iSysteme.ExecutableAg = Programme.Dossier & "\Valreren.exe"
        Dim f As New Valreren.Skin1.frmSauvegarde
        Try
            f.Show()
            ' The save button sits inside the ctrlSauvegarder control; the DialogResult values are
            ' the answers given, in order, to the dialogs that appear.
            Dim Messages = Dialogues.Pendant(Sub() CType(f.Controls.Find("ctrlSauvegarder", True)(0).Controls.Find("Button1", True)(0), Button).PerformClick(), DialogResult.OK, DialogResult.No)
            Assert.Equal({Ressources.LireChaine("Err00035")}, Messages)
            Assert.Equal(Nombre, Compter("select * from agfbro"))
            f.Close()
            Dim Absent As String = Path.Combine(Programme.Dossier, "absent")
            ' This folder is never created, so the second attempt targets a backup folder that
            ' does not exist.
            Call New OleDb.OleDbCommand("update agfuser set TXT = '" & Absent & "' where NUM = 0", Params.iSysteme.Base).ExecuteNonQuery()
            f = New Valreren.Skin1.frmSauvegarde
            f.Show()
            Messages = Dialogues.Pendant(Sub() CType(f.Controls.Find("ctrlSauvegarder", True)(0).Controls.Find("Button1", True)(0), Button).PerformClick(), DialogResult.OK, DialogResult.No)
            ' A single message, Err00034 naming the folder with a trailing separator, shows that
            ' no further question is asked.
            Assert.Equal({Ressources.LireChaine("Err00034", False).Replace("%1", Absent & Path.DirectorySeparatorChar)}, Messages)
        Finally
            f.Close()
            Params.iSysteme.ExecutableAg = Executable
            ' The old values go back through positional OleDb parameters, so the two AddWithValue
            ' calls must stay in the order of the "?" marks.
            Dim cmd As New OleDb.OleDbCommand("update agfuser set CHOIX = ?, TXT = ? where NUM = 0", Params.iSysteme.Base)
            cmd.Parameters.AddWithValue("?", Avant("CHOIX"))
            cmd.Parameters.AddWithValue("?", Avant("TXT"))
            cmd.ExecuteNonQuery()
        End Try
    End Sub

    <Fact>
    Public Sub Les_tables_exportees_en_XML_sont_reimportees_chez_un_autre_utilisateur()
        Dim Dossier As String = Path.Combine(Programme.Dossier, "tables") & "/"
        Directory.CreateDirectory(Dossier)
        Dim Tables() As String = {"AGFSYS", "AGFRUB", "AGFPLC", "AGFLIB", "AGFNOM", "AGFADM", "AGFLEX", "AGFAMO", "AGFPRM", "AGFRAP"}
        ' A name made unique by the tick count lets the row be found among the exported patients
        ' and removed afterwards.
        Dim Marque As String = "PATIENT " & Now.Ticks
        Executer("insert into agfnom (NOM) values ('" & Marque & "')")
        Try
            Dim Nombres = Tables.Select(Function(t) Compter("select * from " & t)).ToList()
            Assert.All(Tables, Sub(t) Assert.True(OutilsSauvegardeEtExport.ExporterTable(t, Dossier)))
            ' Creating and loading user 1 switches Params.iUtilisateur.Base to that new database;
            ' the marker must be absent there before the import.
            OutilsUtilisateur.CreerBaseUtilisateur(1)
            Assert.True(Params.ChargerParametresUtilisateur(1))
            Assert.Equal(0, Compter("select * from agfnom where NOM = '" & Marque & "'"))
            Assert.All(Tables, Sub(t) Assert.True(OutilsSauvegardeEtExport.ImporterTable(t, Dossier)))
            ' The same row count in each table as user 0 had, plus the marker row, show that the
            ' imported files reproduce user 0's tables.
            Assert.Equal(Nombres, Tables.Select(Function(t) Compter("select * from " & t)).ToList())
            Assert.Equal(1, Compter("select * from agfnom where NOM = '" & Marque & "'"))
        Finally
            ' User 0 is loaded again before the delete, because Executer works on whichever user
            ' is loaded.
            Params.ChargerParametresUtilisateur(0)
            Executer("delete from agfnom where NOM = '" & Marque & "'")
        End Try
    End Sub

    <Fact>
    Public Sub Les_ecritures_d_un_fichier_d_exportation_sont_importees_et_les_refus_edites()
        ' Lignes telles que frmExportation les écrit : au format délimité (dans le codage de Windows, Encoding.Default) une écriture du brouillard puis une écriture à
        ' la date et au compte invalides ; en largeur fixe un acte validé (FLA "~").
        Dim Csv As String = Path.Combine(Programme.Dossier, "ECRITURE.CSV"), Txt As String = Path.Combine(Programme.Dossier, "ECRITURE.TXT")
        ' The first line is a valid brouillard expense; the second has 31/02 as its date and
        ' account 999999, and is refused for both.
        File.WriteAllLines(Csv, {"05/02/2026,""15"",""1"",850.00,100,""Loyer du cabinet - fevrier"",""1234502"",""D"","""",0.00,""613200"","""",1.0,"" "","""",F,"" "",/  /,2,/  /",
                                 "31/02/2026,""15"",""1"",10.00,100,""Achat refuse"","""",""D"","""",0.00,""999999"","""",1.0,"" "","""",F,"" "",/  /,2,/  /"}, Text.Encoding.Default)
        ' This fixed-width record ends up in agfecr as act C of type A, coefficient 2.0 and amount
        ' 60.00; the "~" flag marks it as validated.
        File.WriteAllLines(Txt, {"20260206010      60.00100" & "Martin Paul".PadRight(36) & Space(8) & "A" & "C".PadRight(8) & "     0.00700000" & Space(8) & "   2.0~" & Space(8) & "F " & Space(8) & "2" & Space(8)}, Text.Encoding.Default)
        Dim Brouillard As Integer = Compter("select * from agfbro"), Validees As Integer = Compter("select * from agfecr")
        Try
            ' ImporterEcritures returns the refused lines as a DataTable; the delimited file gives
            ' one refusal and the fixed-width file none.
            Dim Refusees As DataTable = OutilsSauvegardeEtExport.ImporterEcritures(OutilsSauvegardeEtExport.LireFichierEcritures(Csv, OutilsSauvegardeEtExport.TypeFichierImportExport.AvecDelimiteurs))
            Assert.Empty(OutilsSauvegardeEtExport.ImporterEcritures(OutilsSauvegardeEtExport.LireFichierEcritures(Txt, OutilsSauvegardeEtExport.TypeFichierImportExport.SansDelimiteurs)).Rows)
            ' The valid CSV line goes to the brouillard and the validated act to agfecr, so each
            ' table grows by exactly one row.
            Assert.Equal({Brouillard + 1, Validees + 1}, {Compter("select * from agfbro"), Compter("select * from agfecr")})
            Dim Loyer As DataRow = OutilsBD.LireLigne("select * from agfbro where REF = '1234502'", Params.iUtilisateur.Base)
            Assert.Equal({New Date(2026, 2, 5), 850.0, "Loyer du cabinet - fevrier", "613200"}, {Loyer("DAT"), Loyer("MTE"), Loyer("LIB"), Loyer("CPT")})
            Dim Acte As DataRow = OutilsBD.LireLigne("select * from agfecr where LIB = 'Martin Paul'", Params.iUtilisateur.Base)
            Assert.Equal({New Date(2026, 2, 6), 60.0, 2.0, "C", "A", ""}, {Acte("DAT"), Acte("MTE"), Acte("COE"), Acte("ACT"), Acte("TYP"), Acte("FLA")})
            ' l'écriture refusée porte ses motifs et passe dans les deux états des refus
            Assert.Equal("AE", Refusees.Rows.Cast(Of DataRow).Single()("MOTIF"))
            Using Etat As New Valreren.Report.frmEditionEcrituresRefuseesImportation(OutilsReport.eModeImpression.Apercu, Nothing, Refusees.Copy)
                Assert.False(Etat.NoRecord)
                ' MON (19e colonne) est remplacé par la marque des francs : "" pour un montant en euros, non converti
                Assert.Equal({"Achat refuse", "", "10"}, {Etat.dt.Rows(0)("LIB"), Etat.dt.Rows(0)("MON"), Etat.dt.Rows(0)("MTE")})
            End Using
            ' The refusal's MOTIF "AE" is expanded into one report line per letter, A then E, each
            ' followed by its resource label.
            Using Motifs As New Valreren.Report.frmEditionMotifsImportation(OutilsReport.eModeImpression.Apercu, Nothing, Refusees.Copy)
                Assert.Equal({"A " & Ressources.LireChaine("rptMotifRefusA", False), "E " & Ressources.LireChaine("rptMotifRefusE", False)},
                             DeclarationTests.Lignes(Zone(Of Microsoft.Reporting.WinForms.ReportViewer)(Motifs, "ReportViewer1").LocalReport).Select(Function(r) CStr(r("ACT")) & " " & CStr(r("LIB"))))
            End Using
        Finally
            ' Cleanup by reference and name removes the two imported rows; the refused line was
            ' never written.
            Executer("delete from agfbro where REF = '1234502'")
            Executer("delete from agfecr where LIB = 'Martin Paul'")
        End Try
    End Sub

    <Fact>
    Public Sub Les_tables_ecrites_pour_l_ancienne_version_se_reimportent_a_l_identique()
        Dim Tables() As String = {"agfsys", "agfadm", "agfamo", "agfbro", "agfecr", "agflex", "agflib", "agfnom", "agfout", "agfpar", "agfplc", "agfprm", "agfrub", "agfrap"}
        ' le dossier de l'ancienne version : clé AncienneVersion de la configuration, puis le numéro de l'utilisateur
        Dim Dossier As String = Path.Combine(Programme.Dossier, "WAG2035", "00")
        ' The folder is the old version's folder followed by user number 00; each table becomes an
        ' empty DBF that has only the columns of its base table.
        Directory.CreateDirectory(Dossier)
        For Each t As String In Tables
            CreerTableFoxpro(Path.Combine(Dossier, t & ".DBF"), OutilsBD.LireTable("select * from " & t, Params.iUtilisateur.Base))
        Next
        ' A file copy of the user database is taken before anything is overwritten and is copied
        ' back in the Finally block.
        Dim Copie As String = Params.iUtilisateur.CheminBase & ".avant"
        File.Copy(Params.iUtilisateur.CheminBase, Copie, True)
        Try
            Dim Avant = Tables.Select(AddressOf Contenu).ToList()
            ' Access2Foxpro shows Msg000117 with the folder, then Lib00168; both sides turn "/"
            ' into "\" so the separator style does not matter.
            Assert.Equal({Ressources.LireChaine("Msg000117", False).Replace("%1", (Dossier & "\").Replace("/", "\")), Ressources.LireChaine("Lib00168", False)},
                         Dialogues.Pendant(Sub() Assert.True(Reprise.Access2Foxpro())).Select(Function(m) m.Replace("/", "\")))
            Dim Erreurs As Boolean
            Assert.Empty(Dialogues.Pendant(Sub() Assert.True(Reprise.Foxpro2Access(Dossier, Tables, Params.iUtilisateur.CheminBase, True, ErreursRencontrees:=Erreurs))))
            Assert.False(Erreurs)
            ' Each table's content without ID, compared as text, must be identical before and
            ' after the round trip.
            Assert.Equal(Avant, Tables.Select(AddressOf Contenu).ToList())
        Finally
            ' The user database is closed before its file is overwritten with the copy, then user
            ' 0 is loaded from the restored file.
            Params.FermerBaseUtilisateur()
            File.Copy(Copie, Params.iUtilisateur.CheminBase, True)
            Params.ChargerParametresUtilisateur(0)
        End Try
    End Sub

    ''' <summary>Les lignes d'une table, sans ID (numéroté à nouveau à l'importation).</summary>
    Private Shared Function Contenu(ByVal Table As String) As String
        Dim dt As DataTable = OutilsBD.LireTable("select * from " & Table, Params.iUtilisateur.Base)
        ' Columns are joined by "|" and rows by a line feed; InvariantCulture keeps numbers and
        ' dates independent of the machine's culture.
        Return String.Join(vbLf, dt.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", dt.Columns.Cast(Of DataColumn).Where(Function(c) c.ColumnName.ToUpper <> "ID").Select(Function(c) Convert.ToString(r(c), CultureInfo.InvariantCulture)))))
    End Function

    ''' <summary>
    ''' Une table FoxPro vide (en-tête dBase, page de code 1252) aux colonnes de la table de la base, nommées comme
    ''' l'exportation les écrit (MOD6 : MOD, LIBELLE d'agfout : LIBELLÉ, ni ID ni SUPPRIME).
    ''' </summary>
    Private Shared Sub CreerTableFoxpro(ByVal Chemin As String, ByVal Modele As DataTable)
        ' Each field is held as {name, dBase type letter, width, decimal count}.
        Dim Champs As New List(Of Object())
        For Each c As DataColumn In Modele.Columns
            Dim Nom As String = c.ColumnName.ToUpper
            If Nom = "ID" Or Nom = "SUPPRIME" Then Continue For
            If Nom = "MOD6" Then Nom = "MOD"
            If Nom = "LIBELLE" And Path.GetFileNameWithoutExtension(Chemin) = "agfout" Then Nom = "LIBELLÉ"
            ' Strings become C of width 254, dates D of width 8, booleans L of width 1, and every
            ' other type N of width 20 with 4 decimals.
            Select Case Type.GetTypeCode(c.DataType)
                Case TypeCode.String : Champs.Add({Nom, "C"c, 254, 0})
                Case TypeCode.DateTime : Champs.Add({Nom, "D"c, 8, 0})
                Case TypeCode.Boolean : Champs.Add({Nom, "L"c, 1, 0})
                Case Else : Champs.Add({Nom, "N"c, 20, 4})
            End Select
        Next
        Dim Code1252 As Text.Encoding = Text.Encoding.GetEncoding(1252)
        Using w As New BinaryWriter(File.Create(Chemin))
            Dim Entete(31) As Byte
            Entete(0) = 3 : Entete(29) = 3
            ' Header length is the 32-byte header, 32 bytes per field and the 0x0D terminator;
            ' with 3 fields that is 33 + 96 = 129.
            BitConverter.GetBytes(CShort(33 + 32 * Champs.Count)).CopyTo(Entete, 8)
            ' Record length is the sum of the field widths plus one byte for the deletion flag; C
            ' 254 plus D 8 gives 263.
            BitConverter.GetBytes(CShort(1 + Champs.Sum(Function(x) CInt(x(2))))).CopyTo(Entete, 10)
            w.Write(Entete)
            For Each x As Object() In Champs
                Dim Descripteur(31) As Byte
                ' The name goes at the start of the 32-byte descriptor, and the zero bytes after
                ' it end it; the type letter goes at offset 11, the width at 16 and the decimals
                ' at 17.
                Code1252.GetBytes(CStr(x(0))).CopyTo(Descripteur, 0)
                Descripteur(11) = CByte(AscW(CChar(x(1))))
                Descripteur(16) = CByte(x(2)) : Descripteur(17) = CByte(x(3))
                w.Write(Descripteur)
            Next
            ' 0x0D ends the field descriptors and 0x1A ends the file, so the table has no records.
            w.Write({CByte(&HD), CByte(&H1A)})
        End Using
    End Sub

End Class
