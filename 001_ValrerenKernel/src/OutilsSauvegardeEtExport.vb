' Backs up, exports and imports the accounting data. It zips or copies a folder tree, formats
' single values for the delimited or fixed-width entries file, and reads that file back with
' LireFichierEcritures, which parses the same forms the Exporter* helpers produce: dd/MM/yyyy or
' yyyyMMdd dates, "/  /", point decimals and quoted texts. ImporterEcritures takes the table
' LireFichierEcritures builds, stores the accepted rows in AGFBRO or AGFECR and returns the
' rejected ones. Other routines dump or reload a fixed list of tables as XML files, keep backup
' settings per workstation and in AGFUSER, and write one year's validated entries to a separated
' text file, numbering its lines through the module counter numeroecriture.
Imports System.IO
Imports ICSharpCode.SharpZipLib.Zip
Imports OleDb

Public Module OutilsSauvegardeEtExport
    ''' <summary>
    ''' Chooses the layout of an exchange file: comma-separated values with quoted texts, or
    ''' fixed-width fields read by position.
    ''' </summary>
    Public Enum TypeFichierImportExport
        AvecDelimiteurs = 1
        SansDelimiteurs = 2
    End Enum

    Private Enum eDebitCredit As Integer
        Debit = 1
        Credit = 2
    End Enum


    ''' <summary>
    ''' Line counter of the fiscal export, shared by ExporterDonneespourcontrolefiscal and
    ''' CumulerMontantBalance. It is reset to 0 at each export, so the opening balance lines take
    ''' the first numbers and the entry lines continue after them.
    ''' </summary>
    Private numeroecriture As Integer
    ''' <summary>
    ''' Code and label of the account paired with a treasury account, as chosen by
    ''' TrouverCompteAssocie.
    ''' </summary>
    Private Class cCompteAssocie
        Public Code As String
        Public Libelle As String
    End Class

    ''' <summary>
    ''' Handed to OutilsCompta.LireTypeNomenclature on every call from CumulerMontantBalance; it
    ''' starts as Nothing and lives as long as the module.
    ''' </summary>
    Private TableLectureTypeCompte As DataTable = Nothing

#Region "Sauvegarde de la base VALREREN"
    'http://www.icsharpcode.net/opensource/sharpziplib/download.aspx
    Public Sub ZipperDossier(ByVal source As String, ByVal dest As String, ByVal selection As String)
        Dim output As ZipOutputStream = Nothing
        Dim termine As Boolean = False
        Try
            ' File.Create replaces any existing archive at dest. If it throws, output stays
            ' Nothing and the Close in the Finally fails inside its own Try.
            output = New ZipOutputStream(File.Create(dest))
            ' An empty subfolder makes the search start at source itself; the recursion then
            ' descends through every subfolder.
            ZipperDossierCourant(output, source, "", selection)
            termine = True
        Finally
            ' An error while closing is swallowed only when the zipping above failed, so it cannot
            ' replace the exception thrown by that zipping.
            Try
                output.Close()
            Catch
                If termine Then Throw
            End Try
        End Try
    End Sub


    Private Sub ZipperDossierCourant(ByVal output As ZipOutputStream, ByVal root As String, ByVal subFolder As String, ByVal fileSelection As String)
        ' selection is a search pattern applied inside each folder separately, so the same filter
        ' holds at every depth of the tree.
        Dim fichiers() As String = Directory.GetFiles(root & "\" & subFolder, fileSelection)
        Dim fichier As String
        For Each fichier In fichiers
            Dim input As FileStream = File.OpenRead(fichier)
            ' The entry name is the full path minus its first three characters, i.e. minus a drive
            ' prefix such as "C:\": "C:\V\Sub\a.mdb" becomes "V\Sub\a.mdb", so the archive also
            ' keeps the folders above source.
            Dim relativePath As String = Path.GetFullPath(fichier).Substring(3)
            Dim entry As New ZipEntry(relativePath)
            Dim fileInfo As New FileInfo(fichier)
            ' Attributes, last write time and size come from the file on disk, so an extracted
            ' file gets the same attributes and timestamp.
            entry.ExternalFileAttributes = CType(fileInfo.Attributes, Integer)
            entry.DateTime = fileInfo.LastWriteTime
            entry.Size = fileInfo.Length
            EcrireDansZip(output, input, entry)
            input.Close()
        Next
        Dim sousdossiers As String() = Directory.GetDirectories(root & "\" & subFolder)
        For Each sousdossier As String In sousdossiers
            ' Removes the "root\" prefix to get a path relative to root. With root "C:\V", a found
            ' "C:\V\Sub\X" gives "Sub\X", and the recursive call lists "C:\V\Sub\X" again by
            ' joining it back onto root.
            sousdossier = Right(sousdossier, sousdossier.Length - (root.Length + 1))
            ZipperDossierCourant(output, root, sousdossier, fileSelection)
        Next
    End Sub

    Private Sub EcrireDansZip(ByVal output As ZipOutputStream, ByVal input As FileStream, ByVal entry As ZipEntry)
        ' Data is copied in 8 KB blocks until Read returns 0 at end of file. The entry is not
        ' closed here; the next PutNextEntry or the Close in ZipperDossier finishes it.
        output.PutNextEntry(entry)
        Dim tampon() As Byte = New Byte(8191) {}
        Dim size As Integer
        Do
            size = input.Read(tampon, 0, tampon.Length)
            If size > 0 Then output.Write(tampon, 0, size)
        Loop Until size = 0
    End Sub

    Public Sub CopierDossier(ByVal sourceDir As String, ByVal destDir As String, ByVal fRecursive As Boolean, ByVal overWrite As Boolean)
        Dim i, j As Integer
        Dim s As String

        ' Both paths get a trailing separator, so a simple concatenation such as destDir & s forms
        ' the child path.
        If Not sourceDir.EndsWith(System.IO.Path.DirectorySeparatorChar.ToString) Then
            sourceDir &= System.IO.Path.DirectorySeparatorChar
        End If

        If Not destDir.EndsWith(System.IO.Path.DirectorySeparatorChar.ToString) Then
            destDir &= System.IO.Path.DirectorySeparatorChar
        End If

        ' Subfolders are handled before the files of the current level. Each one is created under
        ' destDir with the same last name, then filled by the recursive call.
        If fRecursive Then
            Dim l() As String = System.IO.Directory.GetDirectories(sourceDir)
            For i = 0 To l.GetUpperBound(0) Step 1
                ' The name is the text after the last backslash, so "D:\S\Sub" gives "Sub".
                j = l(i).LastIndexOf("\")
                s = l(i).Substring(j + 1, l(i).Length - (j + 1))
                System.IO.Directory.CreateDirectory(destDir & s)
                CopierDossier(l(i), destDir & s, fRecursive, overWrite)
            Next i
        End If

        ' Only subfolders are created, so destDir must already exist for the top-level call. With
        ' overWrite False, File.Copy throws on an existing target and the rest of the tree is left
        ' uncopied.
        Dim f() As String = System.IO.Directory.GetFiles(sourceDir)
        For i = 0 To f.GetUpperBound(0) Step 1
            j = f(i).LastIndexOf("\")
            s = f(i).Substring(j + 1, f(i).Length - (j + 1))
            System.IO.File.Copy(f(i), destDir & s, overWrite)
        Next i
    End Sub



    ''' <summary>
    ''' Always pauses once, then keeps pausing IntervalleSecondes at a time while
    ''' Params.iSysteme.SauvegardeEnCours stays True. There is no time limit.
    ''' </summary>
    Public Sub AttendreFinSauvegarde(Optional ByVal IntervalleSecondes As Integer = 2)
        Do
            Outils.Attendre(IntervalleSecondes)
        Loop While Params.iSysteme.SauvegardeEnCours = True
    End Sub

#End Region

#Region "Export des données"

    ''' <summary>
    ''' Delimited files use dd/MM/yyyy and "/  /" for a null, which LireFichierEcritures turns back
    ''' into an empty value. Fixed-width files use yyyyMMdd or 8 spaces, so the date fields keep
    ''' their 8-character width either way.
    ''' </summary>
    Public Function ExporterDate(ByVal TypeFichier As TypeFichierImportExport, ByVal d As Object) As String
        Dim t As String = ""
        If TypeFichier = TypeFichierImportExport.AvecDelimiteurs Then
            If IsDBNull(d) Then
                t = "/  /"
            Else
                t = Format(d, "dd/MM/yyyy")
            End If
        Else
            If IsDBNull(d) Then
                t = "        "
            Else
                t = Format(d, "yyyyMMdd")
            End If
        End If
        Return t
    End Function

    ''' <summary>
    ''' Builds the picture "0" when there are no decimals, or "0." followed by one zero per decimal:
    ''' NbDecimales 2 gives "0.00", so 12.5 formats as 12.50 before Virgule2Point.
    ''' </summary>
    Public Function ExporterMontant(ByVal TypeFichier As TypeFichierImportExport, ByVal d As Double, ByVal Longueur As Integer, Optional ByVal NbDecimales As Integer = 0) As String
        Dim t As String = ""
        Dim i As Integer
        Dim zeroes As String = "0"
        If NbDecimales > 0 Then
            zeroes &= "."
            For i = 1 To NbDecimales
                zeroes &= "0"
            Next
        End If
        ' Delimited values are not padded, so Longueur only matters for fixed-width files.
        If TypeFichier = TypeFichierImportExport.AvecDelimiteurs Then
            t = Virgule2Point(Format(d, zeroes))
        Else
            ' PadLeft right-aligns the value in the field, but a value wider than Longueur is not
            ' cut and makes the line longer.
            t = Virgule2Point(Format(d, zeroes)).PadLeft(Longueur)
        End If
        Return t
    End Function

    Public Function ExporterTexte(ByVal TypeFichier As TypeFichierImportExport, ByVal t As Object, ByVal Longueur As Integer, Optional ByVal ForcerLongueur As Boolean = False) As String
        Dim f As String = ""

        ' Commas become points and double quotes become single quotes. The value can then sit
        ' between quotes, and LireFichierEcritures can split the line on commas.
        If TypeFichier = TypeFichierImportExport.AvecDelimiteurs Then
            If IsDBNull(t) Then
                f = ""
            Else
                f = t
                f = f.Replace(",", ".")
                f = f.Replace("""", "'")
            End If
            ' Longueur 0 trims the text. Otherwise the text is padded only when ForcerLongueur is
            ' True, and the padding ends up inside the quotes.
            If Longueur = 0 Then
                f = f.Trim
            Else
                If ForcerLongueur = True Then
                    f = f.PadRight(Longueur)
                End If
            End If
            f = """" & f & """"
        Else
            If IsDBNull(t) Then
                f = ""
            Else
                f = t
            End If
            ' The text is padded, then Left cuts it to exactly Longueur: with Longueur 5, "ABC"
            ' gives "ABC  " and "ABCDEFG" gives "ABCDE". Longueur 0 skips the padding, and Left
            ' then returns an empty string.
            If Longueur <> 0 Then
                f = f.PadRight(Longueur)
            End If
            f = Left(f, Longueur)
        End If
        Return f
    End Function

    ''' <summary>
    ''' Gives "T" or "F" in both layouts, with "F" for a null. ImporterEcritures maps only "T" back
    ''' to True.
    ''' </summary>
    Public Function ExporterOuiNon(ByVal TypeFichier As TypeFichierImportExport, ByVal t As Object) As String
        Dim f As String = ""
        If IsDBNull(t) Then
            f = "F"
        Else
            f = IIf(CBool(t) = True, "T", "F")
        End If
        Return f
    End Function

#End Region

#Region "Import des écritures"

    ''' <summary>
    ''' Champs d'un fichier d'écritures, dans l'ordre et la largeur où frmExportation les écrit (nom, genre, largeur) :
    ''' D date, M montant, L oui/non, T texte.
    ''' </summary>
    Private ReadOnly mChampsEcritures() As String = ("DAT D 8,RUB T 2,CTP T 1,MTE M 11,PCT M 3,LIB T 36,REF T 8,TYP T 1,ACT T 8,AUT M 9," &
                                                     "CPT T 6,TIE T 8,COE M 6,FLA T 1,BQE T 8,GRP L 1,PNT T 1,ENC D 8,MON M 1,RLV D 8").Split(","c)

    ''' <summary>
    ''' Lit un fichier écrit par l'exportation des écritures : une colonne texte par champ, dans l'ordre du fichier (MON
    ''' est la 19e, MTE la 4e, AUT la 10e, comme frmImportationAffichage et l'état des écritures refusées l'attendent),
    ''' puis ID (numéro de ligne) et MOTIF. Dates et montants sont rendus dans la culture courante ; une valeur illisible
    ''' est gardée telle quelle pour que le contrôle la refuse.
    ''' </summary>
    Public Function LireFichierEcritures(ByVal Chemin As String, ByVal TypeFichier As TypeFichierImportExport) As DataTable
        ' Each column takes the first token of a field description and holds text. Column i
        ' matches field i, which r(i) below depends on. ID and MOTIF come after the 20 fields.
        Dim dt As New DataTable("ECRITURES")
        For Each c As String In mChampsEcritures
            dt.Columns.Add(c.Split(" "c)(0), GetType(String))
        Next
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("MOTIF", GetType(String))
        Dim Delimite As Boolean = (TypeFichier = TypeFichierImportExport.AvecDelimiteurs)
        ' The file is read with the system ANSI code page. Blank or whitespace-only lines are
        ' skipped and get no ID.
        For Each ligne As String In File.ReadAllLines(Chemin, System.Text.Encoding.Default)
            If ligne.Trim = "" Then Continue For
            ' Les virgules d'un texte entre guillemets deviennent des points, comme à l'exportation.
            Dim valeurs() As String = TraiterSeparateursDansChaines(ligne, """"c, ","c, "."c).Split(","c)
            Dim r As DataRow = dt.NewRow
            Dim position As Integer = 1
            For i As Integer = 0 To mChampsEcritures.Length - 1
                Dim champ() As String = mChampsEcritures(i).Split(" "c)
                Dim v As String
                If Delimite Then
                    ' Trimming, removing the quotes and trimming again drops both the quotes and
                    ' any padding ExporterTexte put inside them.
                    v = If(i < valeurs.Length, valeurs(i).Trim.Trim(""""c).Trim, "")
                Else
                    ' Mid reads from a 1-based position that moves forward by each field's width.
                    ' The 20 widths add up to 135 characters per line: DAT takes characters 1 to
                    ' 8, RUB 9 to 10, CTP 11. A short line gives empty fields, since Mid past the
                    ' end returns "".
                    v = Mid(ligne, position, CInt(champ(2))).Trim
                    position += CInt(champ(2))
                End If
                Dim d As Date, n As Double
                If champ(1) = "D" Then
                    ' A valid date is rewritten with CStr in the current culture, so IsDate and
                    ' CDate in ImporterEcritures can read it. An unreadable date is kept as it is
                    ' and fails that IsDate check (reason A). A blank fixed-width date trims to ""
                    ' and stays empty.
                    If Date.TryParseExact(v, If(Delimite, "dd/MM/yyyy", "yyyyMMdd"), Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) Then
                        v = CStr(d)
                    ElseIf v = "/  /" Then
                        v = ""
                    End If
                ElseIf champ(1) = "M" Then
                    ' Amounts are parsed with a point decimal: "12.50" gives 12.5, which CStr
                    ' writes as "12,5" under a comma-decimal culture, the form IsNumeric and CDbl
                    ' expect later. An empty amount becomes "0". Any other unreadable text is
                    ' kept, so a bad MTE is refused with D.
                    If Double.TryParse(v, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, n) Then
                        v = CStr(n)
                    ElseIf v = "" Then
                        v = "0"
                    End If
                End If
                r(i) = v
            Next
            ' The ID is computed before the row is added, so it counts only non-blank lines,
            ' starting at 1.
            r("ID") = dt.Rows.Count + 1
            r("MOTIF") = ""
            dt.Rows.Add(r)
        Next
        Return dt
    End Function

    ''' <summary>
    ''' Enregistre les écritures lues par LireFichierEcritures : dans le brouillard, ou dans les écritures validées quand
    ''' FLA vaut "~". Rend les écritures refusées, chacune avec ses motifs dans MOTIF (A date, B rubrique 2035,
    ''' C compte de trésorerie, D montant, E compte de la nomenclature, F type d'écriture).
    ''' </summary>
    Public Function ImporterEcritures(ByVal Ecritures As DataTable) As DataTable
        ' Clone copies the columns without the rows, giving an empty table of the same shape for
        ' the rejected lines.
        Dim Refusees As DataTable = Ecritures.Clone
        Dim dtRub As DataTable = Nothing
        ' The ID = 0 queries only provide the column layout for new rows. The command builders
        ' generate the INSERT commands that the Update calls at the end use.
        Dim daBro As New OleDbDataAdapter("select * from AGFBRO where ID = 0", Params.iUtilisateur.Base)
        Dim daEcr As New OleDbDataAdapter("select * from AGFECR where ID = 0", Params.iUtilisateur.Base)
        Dim cbBro As New OleDbCommandBuilder(daBro), cbEcr As New OleDbCommandBuilder(daEcr)
        Dim Bro As New DataTable, Ecr As New DataTable
        daBro.Fill(Bro)
        daEcr.Fill(Ecr)
        For Each e As DataRow In Ecritures.Rows
            Dim Motif As String = ""
            ' Every check runs, and each failed one appends its letter: a line with a bad date and
            ' a non-numeric amount gets "AD".
            If Not IsDate(e("DAT")) Then Motif &= "A"
            ' Single quotes in the section code are doubled before the lookup.
            If OutilsCompta.LireLibelleRubrique(CStr(e("RUB")).Replace("'", "''"), dtRub) = "" Then Motif &= "B"
            ' CTP must be exactly one digit character.
            If Len(e("CTP")) <> 1 OrElse Not Char.IsDigit(CStr(e("CTP")), 0) Then Motif &= "C"
            If Not IsNumeric(e("MTE")) Then Motif &= "D"
            If Not OutilsCompta.EstUnCompteDeNomenclature(e("CPT")) Then Motif &= "E"
            ' TYP must be a single letter among D, R and A. UCase lets lower-case letters pass.
            If Len(e("TYP")) <> 1 OrElse InStr("DRA", UCase(e("TYP"))) = 0 Then Motif &= "F"
            If Motif <> "" Then
                ' ImportRow copies the values of the line, then MOTIF is set on the row just
                ' added, the last one.
                Refusees.ImportRow(e)
                Refusees.Rows(Refusees.Rows.Count - 1)("MOTIF") = Motif
                Continue For
            End If
            Dim r As DataRow = Bro.NewRow
            ' Fields are copied by column name, so every AGFBRO column except ID must exist in
            ' Ecritures. Dates that IsDate rejects become DBNull, Booleans are True only for "T",
            ' strings go through VideDonneDBnull, and other columns take CDbl of a numeric value
            ' or 0.
            For Each c As DataColumn In Bro.Columns
                If c.ColumnName.ToUpper = "ID" Then Continue For
                Dim v As String = e(c.ColumnName)
                If c.DataType Is GetType(Date) Then
                    If IsDate(v) Then r(c) = CDate(v) Else r(c) = DBNull.Value
                ElseIf c.DataType Is GetType(Boolean) Then
                    r(c) = (v = "T")
                ElseIf c.DataType Is GetType(String) Then
                    r(c) = VideDonneDBnull(v)
                Else
                    If IsNumeric(v) Then r(c) = CDbl(v) Else r(c) = 0
                End If
            Next
            ' "~" in FLA marks an already validated entry. After TransfererEcriture the row goes
            ' to AGFECR instead of the brouillard.
            If e("FLA") = "~" Then
                ' une écriture validée ne garde pas la marque "~" de l'exportation
                r("FLA") = ""
                Dim Validee As DataRow = Ecr.NewRow
                OutilsCompta.TransfererEcriture(r, Validee)
                Ecr.Rows.Add(Validee)
            Else
                Bro.Rows.Add(r)
            End If
            ' Acts and third-party types are created as soon as a line is accepted, while the
            ' entries themselves are stored only by the Update calls after the loop.
            If e("TYP") = "A" Then OutilsCompta.CreerActeImporte(e("ACT"), CDbl(e("MTE")))
            OutilsCompta.CreertypeTPImporte(e("TIE"))
        Next
        ' Nothing is stored until every line has been checked. The two updates are separate calls
        ' with no shared transaction: brouillard first, then validated entries.
        daBro.Update(Bro)
        daEcr.Update(Ecr)
        Return Refusees
    End Function

#End Region

#Region "Export/Import des tables VALREREN sous forme de fichiers XML"
    ''' <summary>
    ''' A per-workstation parameter keyed by the user number. Export and import share it, so both
    ''' folder dialogs open on the last folder used.
    ''' </summary>
    Public Function LireDernierCheminExportationTables() As String
        Dim c As String = Params.LireParametrePoste("CHEMIN_IMP_EXP_TABLES", Params.iUtilisateur.Numero)
        Return c
    End Function

    Public Sub EnregistrerDernierCheminExportationTables(ByVal chemin As String)
        Params.SauverParametrePoste("CHEMIN_IMP_EXP_TABLES", chemin, Params.iUtilisateur.Numero)
    End Sub

    Public Sub ExportationDesTables()
        ' Any answer but Yes leaves without exporting.
        If Confirmer("", "Titre00081", "", "Msg000066", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
            Exit Sub
        End If
        Dim browser As New FolderBrowserDialog()
        Dim retour As DialogResult
        browser.Description = LireChaine("Titre00082", False)
        browser.SelectedPath = LireDernierCheminExportationTables()
        retour = browser.ShowDialog
        If retour = Windows.Forms.DialogResult.Cancel Then Exit Sub
        Dim Destination As String = browser.SelectedPath
        ' The chosen folder is remembered before any table is written, even if the export then
        ' fails.
        EnregistrerDernierCheminExportationTables(Destination)
        ' A trailing backslash lets Destination & Table & ".xml" form each file path.
        If Right(Destination, 1) <> "\" Then Destination &= "\"
        ' For an A: or B: drive, a message with %1 replaced by the drive is shown, but the export
        ' still goes ahead.
        If Left(Destination.ToUpper, 2) = "A:" Or Left(Destination.ToUpper, 2) = "B:" Then
            Dim msg As String = LireChaine("Msg000067", False)
            MessageInformation("Titre00080", "", "", msg.Replace("%1", Left(Destination.ToUpper, 2)))
        End If
        Dim res As Boolean
        Dim result As String = ""
        ' Gives the label key of each table: Format(80, "00000") is "00080", so the first table
        ' uses "Lib00080" and the tenth "Lib00089". The summary gets one line per table.
        Dim ligne As Integer = 80
        Journal("Exportation des tables vers '" & Destination & "'", True)
        Dim f As frmAttendre = OuvrirFenetreAttente("", "Lib00092")
        For Each t As String In mListeTables
            result &= LireChaine("Lib" & Format(ligne, "00000"), False)
            ' A failed table is reported by ExporterTable, marked in the summary, and the loop
            ' goes on to the next one.
            res = ExporterTable(t, Destination)
            If res Then
                result &= LireChaine("Lib00090", False) & vbCrLf
            Else
                result &= LireChaine("Lib00091", False) & vbCrLf
            End If
            ligne += 1
        Next
        FermerFenetreAttente(f)
        MessageInformation("Titre00081", "", "", result)
    End Sub

    ''' <summary>
    ''' The ten tables that are exported and imported, in this order. The label keys used in the
    ''' summaries follow the same order.
    ''' </summary>
    Private mListeTables() As String = {"AGFSYS", "AGFRUB", "AGFPLC", "AGFLIB", "AGFNOM", "AGFADM", "AGFLEX", "AGFAMO", "AGFPRM", "AGFRAP"}
    Public Function ExporterTable(ByVal Table As String, ByVal Destination As String) As Boolean
        Try
            ' The table name is joined into the SQL text as it is, so it has to be a plain table
            ' name.
            Dim da As New OleDbDataAdapter("select * from " & Table, Params.iUtilisateur.Base)
            Dim dt As New DataTable()
            da.Fill(dt)
            ' TableName sets the element name of each row in the XML. ImporterTable sets the same
            ' name, so ReadXml matches those elements to the table.
            dt.TableName = Table
            ' Any existing Table.xml is overwritten. The XML holds only data; at import the column
            ' types come from the table filled from the database.
            dt.WriteXml(Destination & Table & ".xml")
            Return True
        Catch ex As Exception
            AfficherException(ex, "", "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns True when at least one table was imported. A table whose XML file is missing is
    ''' skipped and left unchanged.
    ''' </summary>
    Public Function ImportationDesTables() As Boolean
        Dim result As Boolean = False
        If Confirmer("", "Titre00083", "", "Msg000068", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
            Return result
        End If
        Dim browser As New FolderBrowserDialog()
        Dim retour As DialogResult
        browser.Description = LireChaine("Titre00084", False)
        browser.SelectedPath = LireDernierCheminExportationTables()
        retour = browser.ShowDialog
        If retour = Windows.Forms.DialogResult.Cancel Then Return False
        Dim Origine As String = browser.SelectedPath
        EnregistrerDernierCheminExportationTables(Origine)
        If Right(Origine, 1) <> "\" Then Origine &= "\"
        If Left(Origine.ToUpper, 2) = "A:" Or Left(Origine.ToUpper, 2) = "B:" Then
            Dim msg As String = LireChaine("Msg000067", False)
            MessageInformation("Titre00080", "", "", msg.Replace("%1", Left(Origine.ToUpper, 2)))
        End If
        Dim res As Boolean
        Dim msgres As String = ""
        Dim ligne As Integer = 80
        Journal("Importation des tables a partir de '" & Origine & "'", True)
        Dim f As frmAttendre = OuvrirFenetreAttente("", "Lib00094")
        For Each t As String In mListeTables
            msgres &= LireChaine("Lib" & Format(ligne, "00000"), False)
            If Not File.Exists(Origine & t & ".xml") Then
                msgres &= LireChaine("Lib00095", False) & vbCrLf
            Else
                res = ImporterTable(t, Origine)
                If res Then
                    msgres &= LireChaine("Lib00093", False) & vbCrLf
                    result = True
                Else
                    msgres &= LireChaine("Lib00091", False) & vbCrLf
                End If
            End If
            ligne += 1
        Next
        FermerFenetreAttente(f)
        MessageInformation("Titre00083", "", "", msgres)
        Return result
    End Function

    Public Function ImporterTable(ByVal Table As String, ByVal Origine As String) As Boolean
        ' BeginTransaction needs an open connection. The delete and the reload succeed or fail
        ' together.
        Dim trans As OleDbTransaction = Params.iUtilisateur.Base.BeginTransaction
        Try
            Dim cms As New OleDbCommand("delete from " & Table, Params.iUtilisateur.Base, trans)
            cms.ExecuteNonQuery()
            ' Fill runs after the delete, inside the transaction, so it brings the schema and no
            ' rows. ReadXml adds the file's rows as new rows, and Update inserts them through the
            ' builder's commands.
            Dim da As New OleDbDataAdapter("select * from " & Table, Params.iUtilisateur.Base)
            ' OLE DB requires every command on a connection with a pending transaction to carry
            ' that transaction.
            da.SelectCommand.Transaction = trans
            Dim cb As New OleDbCommandBuilder(da)
            Dim dt As New DataTable()
            da.Fill(dt)
            dt.TableName = Table
            dt.ReadXml(Origine & Table & ".xml")
            da.Update(dt)
            trans.Commit()
            Return True
        Catch ex As Exception
            ' Any failure, including an unreadable XML file, rolls back and restores the deleted
            ' rows.
            trans.Rollback()
            AfficherException(ex, "", "")
            Return False
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Reads the workstation parameters first and falls back to the user's AGFUSER row. The adapter
    ''' and table are returned so that EnregistrerParametresSauvegarde can update the same row, so
    ''' this method must run first.
    ''' </summary>
    Public Sub ChargerParametresSauvegarde(ByRef m_da As OleDbDataAdapter, ByRef m_dt As DataTable, ByRef m_choix As Integer, ByRef m_cible As String)
        'Charger les parametres
        Dim sv As String = Params.LireParametrePoste("SAUVEGARDE_MODE", Params.iUtilisateur.Numero)
        If sv = "" Then
            m_choix = 0
        Else
            ' Val reads the leading number of the text: "2" gives 2, and text that doesn't start
            ' with a number gives 0.
            m_choix = CInt(Val(sv))
        End If
        m_cible = Params.LireParametrePoste("SAUVEGARDE_EMPLACEMENT", Params.iUtilisateur.Numero)

        m_da = New OleDbDataAdapter("select * from AGFUSER where NUM = " & Params.iUtilisateur.Numero, Params.iSysteme.Base)
        m_dt = New DataTable
        Dim cb As New OleDbCommandBuilder(m_da)
        m_da.Fill(m_dt)

        ' The AGFUSER values are used only when both workstation values are unset. Rows(0)
        ' requires a row for this user to exist.
        If m_choix = 0 And m_cible = "" Then
            m_choix = DBnullDonneZero(m_dt.Rows(0)("CHOIX"))
            m_cible = DBnullDonneVide(m_dt.Rows(0)("TXT")).Trim
        End If
    End Sub

    Public Sub EnregistrerParametresSauvegarde(ByRef m_da As OleDbDataAdapter, ByRef m_dt As DataTable, ByRef m_choix As Integer, ByRef m_cible As String)
        'Enregistrer les parametres
        Params.SauverParametrePoste("SAUVEGARDE_MODE", Trim(CStr(m_choix)), Params.iUtilisateur.Numero)
        Params.SauverParametrePoste("SAUVEGARDE_EMPLACEMENT", Trim(m_cible), Params.iUtilisateur.Numero)
        ' The settings are saved both as workstation parameters and in the AGFUSER row loaded by
        ' ChargerParametresSauvegarde.
        m_dt.Rows(0)("CHOIX") = m_choix
        m_dt.Rows(0)("TXT") = m_cible
        Try
            ' An update error is shown and not thrown again, and the workstation parameters are
            ' already saved by then.
            m_da.Update(m_dt)
        Catch ex As Exception
            AfficherException(ex, "", "")
        End Try
    End Sub

    Public Sub ExporterDonneespourcontrolefiscal(ByVal f As System.Windows.Forms.Form, ByVal FichierDetailecritures As String, ByVal annee As String, Optional ByVal sep As String = vbTab)
        Dim r As String = ""

        numeroecriture = 0
        Dim dtl As DataTable = Nothing
        ' An empty answer, from Cancel or a cleared box, leaves before anything is read or
        ' written.
        r = InputBox("Lec écritures comptables de l'année " & annee & " seront exportées vers le fichier : ", "Exportation", FichierDetailecritures)
        If r = "" Then Exit Sub
        f.Cursor = Cursors.WaitCursor
        ' The first day of the year, used as the date of the opening balance lines.
        Dim DateFinExercice As DateTime = New DateTime(CInt(annee), 1, 1)
        ChargementParametrageBalance()

        Dim _dataEcritures As New DataTable()
        Dim _dtdatajournal As DataTable
        Dim enteteecritures As String = ""
        ' Working table with 24 columns. The writer outputs 22 of them; Montant and Sens are not
        ' written.
        _dtdatajournal = New DataTable
        _dtdatajournal.Columns.Add("JournalCode", GetType(String))
        _dtdatajournal.Columns.Add("JournalLib", GetType(String))
        _dtdatajournal.Columns.Add("EcritureNum", GetType(Double))
        _dtdatajournal.Columns.Add("EcritureDate", GetType(Date))
        _dtdatajournal.Columns.Add("CompteNum", GetType(Double))
        _dtdatajournal.Columns.Add("CompteLib", GetType(String))
        _dtdatajournal.Columns.Add("CompAuxNum", GetType(String))
        _dtdatajournal.Columns.Add("CompAuxLib", GetType(String))
        _dtdatajournal.Columns.Add("PieceRef", GetType(String))
        _dtdatajournal.Columns.Add("PieceDate", GetType(Date))
        _dtdatajournal.Columns.Add("EcritureLib", GetType(String))
        _dtdatajournal.Columns.Add("Debit", GetType(Double))
        _dtdatajournal.Columns.Add("Credit", GetType(Double))
        _dtdatajournal.Columns.Add("EcritureLet", GetType(String))
        _dtdatajournal.Columns.Add("DateLet", GetType(Date))
        _dtdatajournal.Columns.Add("ValidDate", GetType(Date))
        _dtdatajournal.Columns.Add("Montantdevise", GetType(String))
        _dtdatajournal.Columns.Add("Idevise", GetType(String))
        _dtdatajournal.Columns.Add("DateRglt", GetType(Date))
        _dtdatajournal.Columns.Add("ModeRglt", GetType(String))
        _dtdatajournal.Columns.Add("NatOp", GetType(String))
        _dtdatajournal.Columns.Add("IdClient", GetType(String))
        _dtdatajournal.Columns.Add("Montant", GetType(String))
        _dtdatajournal.Columns.Add("Sens", GetType(String))

        ' Access date literals are month/day, so the filter covers the whole year. CInt throws
        ' when annee is not a number. CPT is compared as text. The sort by date then ID sets the
        ' order in which the lines are numbered.
        Dim dat As New OleDbDataAdapter("select * from agfecr where (DAT >= #01/01/" & CInt(annee) & "# and DAT <= #12/31/" & CInt(annee) & "#) AND CPT<'9000' ORDER BY DAT, ID", Params.iUtilisateur.Base)
        Dim dtsd As New DataTable()
        dat.Fill(dtsd)
        ' With no entries, _dataEcritures stays empty and only the header and opening balance
        ' lines are written.
        If dtsd.Rows.Count > 0 Then
            _dataEcritures.Merge(dtsd)
        End If
        Dim tp As String = ""
        Dim ColonneDVA As Boolean = False
        ' The DVA column is optional. Without it, every ValidDate is the last day of the year.
        For Each colonne As DataColumn In _dataEcritures.Columns
            If colonne.ColumnName = "DVA" Then
                ColonneDVA = True
                Exit For
            End If
        Next
        For Each ligne As DataRow In _dataEcritures.Rows

            Dim montantht As Double
            ' When MON is 1, the amount goes through Francs2Euros before being rounded to cents.
            If ligne("mon") = 1 Then
                montantht = Arrondi(Francs2Euros(ligne("MTE")), 2)
            Else
                montantht = Arrondi(ligne("MTE"), 2)
            End If

            Dim montanttva As Double = Arrondi((montantht * IIf(InStr("679", Left(ligne("RUB"), 1)) > 0, 100 - ligne("PCT"), ligne("PCT"))) / 100, 2)
            Dim montantttc As Double = montantht - montanttva

            Dim nr As DataRow = _dtdatajournal.NewRow
            nr("JournalCode") = ligne("TYP")
            nr("JournalLib") = ligne("TYP")
            ' EcritureNum keeps the record id, but the file gets a fresh sequential number from
            ' numeroecriture.
            nr("EcritureNum") = ligne("id")
            nr("EcritureDate") = ligne("DAT")

            nr("CompteNum") = ligne("CPT")

            nr("CompteLib") = OutilsCompta.LireLibelleCompteNomenclature(ligne("CPT"), Nothing)

            nr("CompAuxNum") = ""
            nr("CompAuxLib") = ""
            nr("PieceRef") = ligne("REF")
            nr("PieceDate") = ligne("DAT")
            nr("EcritureLib") = ligne("LIB")
            ' Type D goes in Debit and every other type goes in Credit; the other column gets 0.
            If ligne("TYP") = "D" Then
                nr("Debit") = montantht
                nr("Credit") = 0
            Else
                nr("Credit") = montantht
                nr("Debit") = 0
            End If

            ' EcritureLet is "X" when PNT has text, and empty when PNT is null or empty.
            If IsDBNull(ligne("PNT")) Then
                nr("EcritureLet") = ""
            Else
                If ligne("PNT") = "" Then
                    nr("EcritureLet") = ""
                Else
                    nr("EcritureLet") = "X"
                End If
            End If
            nr("DateLet") = ligne("RLV")

            ' Without a usable DVA, ValidDate is the later of RLV and the last day of the year.
            ' With a valid DVA, it is the earlier of DVA and RLV. A missing or unreadable RLV
            ' falls back to the year end or to DVA.
            If ColonneDVA Then
                If IsDBNull(ligne("DVA")) Then
                    If IsDBNull(ligne("RLV")) Then
                        ' CDate parses "31/12/" & annee in the current culture, so it expects
                        ' day-first dates.
                        nr("ValidDate") = CDate("31/12/" & annee)
                    Else
                        If IsDate(ligne("RLV")) Then
                            If DateDiff(DateInterval.Day, CDate(ligne("RLV")), CDate("31/12/" & annee)) < 0 Then
                                nr("ValidDate") = ligne("RLV")
                            Else
                                nr("ValidDate") = CDate("31/12/" & annee)
                            End If
                        Else
                            nr("ValidDate") = CDate("31/12/" & annee)
                        End If
                    End If
                Else
                    If IsDate(ligne("DVA")) = False Then
                        If IsDBNull(ligne("RLV")) Then
                            nr("ValidDate") = CDate("31/12/" & annee)
                        Else
                            If IsDate(ligne("RLV")) Then
                                If DateDiff(DateInterval.Day, CDate(ligne("RLV")), CDate("31/12/" & annee)) < 0 Then
                                    nr("ValidDate") = ligne("RLV")
                                Else
                                    nr("ValidDate") = CDate("31/12/" & annee)
                                End If
                            Else
                                nr("ValidDate") = CDate("31/12/" & annee)
                            End If
                        End If
                    Else
                        If IsDBNull(ligne("RLV")) Then
                            nr("ValidDate") = ligne("DVA")
                        Else
                            If IsDate(ligne("RLV")) Then
                                ' DateDiff(Day, d1, d2) counts d2 minus d1. A negative result
                                ' means DVA falls before RLV, so DVA is kept; otherwise RLV is
                                ' kept.
                                If DateDiff(DateInterval.Day, CDate(ligne("RLV")), CDate(ligne("DVA"))) < 0 Then
                                    nr("ValidDate") = ligne("DVA")
                                Else
                                    nr("ValidDate") = ligne("RLV")
                                End If
                            Else
                                nr("ValidDate") = ligne("DVA")
                            End If
                        End If
                    End If
                End If
            Else
                nr("ValidDate") = CDate("31/12/" & annee)
            End If
            nr("Montantdevise") = ""
            nr("Idevise") = ""
            nr("DateRglt") = ligne("DAT")
            nr("ModeRglt") = ligne("CTP")
            nr("NatOp") = ""
            nr("IdClient") = ""
            _dtdatajournal.Rows.Add(nr)
        Next


        'Ecriture dans le fichier d'export
        Dim sour As StreamWriter = Nothing
        Try
            ' Any existing file is deleted. The writer then uses the system ANSI code page.
            If File.Exists(r) Then
                File.Delete(r)
            End If
            sour = New StreamWriter(r, False, System.Text.Encoding.Default)
            Dim enteteentete As String = ""

            enteteentete = ""
            ' Twenty-two column names, each followed by sep including the last one. Both kinds of
            ' data line follow the same order.
            enteteentete = enteteentete & "JournalCode" & sep
            enteteentete = enteteentete & "JournalLib" & sep
            enteteentete = enteteentete & "EcritureNum" & sep
            enteteentete = enteteentete & "EcritureDate" & sep

            enteteentete = enteteentete & "CompteNum" & sep
            enteteentete = enteteentete & "CompteLib" & sep

            enteteentete = enteteentete & "CompAuxNum" & sep
            enteteentete = enteteentete & "CompAuxLib" & sep

            enteteentete = enteteentete & "PieceRef" & sep
            enteteentete = enteteentete & "PieceDate" & sep

            enteteentete = enteteentete & "EcritureLib" & sep
            enteteentete = enteteentete & "Debit" & sep
            enteteentete = enteteentete & "Credit" & sep
            enteteentete = enteteentete & "EcritureLet" & sep

            enteteentete = enteteentete & "DateLet" & sep


            enteteentete = enteteentete & "ValidDate" & sep

            enteteentete = enteteentete & "Montantdevise" & sep
            enteteentete = enteteentete & "Idevise" & sep

            enteteentete = enteteentete & "DateRglt" & sep
            enteteentete = enteteentete & "ModeRglt" & sep
            enteteentete = enteteentete & "NatOp" & sep
            enteteentete = enteteentete & "IdClient" & sep


            sour.Write(enteteentete & vbCrLf)
            OutilsCompta.LireLibelleCompteNomenclature("0", dtl)
            ' One opening balance line is written for each treasury account with a non-zero
            ' opening balance, before any entry line, dated on the first day of the year.
            For Each tres As Params.CompteTresorerie In Params.iCompta.ComptesTresorerie
                If tres.SoldeDebutExEnEuros = 0 Then Continue For
                Dim cpt As cCompteAssocie = TrouverCompteAssocie(tres.NoCompte.ToString(), dtl)
                CumulerMontantBalance(DateFinExercice, DateFinExercice, cpt.Code, tres.NoCompte.ToString(), cpt.Libelle, "", "", eDebitCredit.Credit, 0, sep, sour, tres.SoldeDebutExEnEuros)
            Next
            Dim c As String

            ' c is the quote placed around each field. It ends up empty, so the fields are written
            ' bare.
            c = """"
            c = ""

            For Each ligne As DataRow In _dtdatajournal.Rows
                enteteentete = ""
                enteteentete = enteteentete & c & ligne("JournalCode") & c & sep
                Select Case CStr(ligne("JournalLib"))
                    Case "D"
                        enteteentete = enteteentete & c & "Depenses" & c & sep
                    Case "R"
                        enteteentete = enteteentete & c & "Recettes" & c & sep
                    Case "A"
                        enteteentete = enteteentete & c & "Actes medicaux" & c & sep
                    Case Else
                        enteteentete = enteteentete & c & ligne("JournalLib") & c & sep
                End Select

                ' Continues the numbering after the opening balance lines.
                numeroecriture += 1
                enteteentete = enteteentete & c & Format(numeroecriture, "#0") & c & sep
                enteteentete = enteteentete & c & Format(ligne("EcritureDate"), "yyyyMMdd") & c & sep
                enteteentete = enteteentete & c & ligne("CompteNum") & c & sep
                enteteentete = enteteentete & c & ligne("CompteLib") & c & sep

                enteteentete = enteteentete & c & ligne("CompAuxNum") & c & sep
                enteteentete = enteteentete & c & ligne("CompAuxLib") & c & sep

                ' An empty or null piece reference is written as "AUCUNE".
                If DBnullDonneVide(ligne("PieceRef")) <> "" Then
                    enteteentete = enteteentete & c & ligne("PieceRef") & c & sep
                Else
                    enteteentete = enteteentete & c & "AUCUNE" & c & sep
                End If

                enteteentete = enteteentete & c & Format(ligne("PieceDate"), "yyyyMMdd") & c & sep

                enteteentete = enteteentete & c & ligne("EcritureLib") & c & sep
                ' Debit and credit always have two decimals and use the current culture's decimal
                ' separator.
                enteteentete = enteteentete & c & Format(DBnullDonneDoubleZero(ligne("Debit")), "0.00") & c & sep
                enteteentete = enteteentete & c & Format(DBnullDonneDoubleZero(ligne("Credit")), "0.00") & c & sep
                enteteentete = enteteentete & c & ligne("EcritureLet") & c & sep


                ' Null dates give an empty field between the separators.
                If IsDBNull(ligne("DateLet")) Then
                    enteteentete = enteteentete & c & c & sep
                Else
                    enteteentete = enteteentete & c & Format(ligne("DateLet"), "yyyyMMdd") & c & sep
                End If

                If IsDBNull(ligne("ValidDate")) Then
                    enteteentete = enteteentete & c & c & sep
                Else
                    enteteentete = enteteentete & c & Format(ligne("ValidDate"), "yyyyMMdd") & c & sep
                End If

                enteteentete = enteteentete & c & ligne("Montantdevise") & c & sep
                enteteentete = enteteentete & c & ligne("Idevise") & c & sep

                enteteentete = enteteentete & c & Format(ligne("DateRglt"), "yyyyMMdd") & c & sep

                enteteentete = enteteentete & c & ligne("ModeRglt") & c & sep
                enteteentete = enteteentete & c & ligne("NatOp") & c & sep
                enteteentete = enteteentete & c & ligne("IdClient") & c & sep

                sour.Write(enteteentete & vbCrLf)
            Next

            ' On success the writer is closed here. On error the Catch closes it and swallows any
            ' close failure, so the message shows the original error.
            sour.Close()
            f.Cursor = Cursors.Default
            MsgBox("Ecritures comptables exportées vers le fichier : " + r)
        Catch ex As Exception
            Try
                If sour IsNot Nothing Then sour.Close()
            Catch
            End Try
            f.Cursor = Cursors.Default
            MsgBox("Erreur lors de l'exportation : " + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Maps a treasury account number "0" to "7" to its paired account, mostly from
    ''' TableauxOG.ParamBalanceCloture.
    ''' </summary>
    Private Function TrouverCompteAssocie(ByVal ctp As String, ByVal dtl As DataTable) As cCompteAssocie
        Dim ca As New cCompteAssocie
        Select Case ctp
            Case "0"
                ca.Code = TableauxOG.ParamBalanceCloture.Code0
                ca.Libelle = TableauxOG.ParamBalanceCloture.Lib0
            Case "1"
                ca.Code = TableauxOG.ParamBalanceCloture.Code1
                ca.Libelle = TableauxOG.ParamBalanceCloture.Lib1
            Case "2"
                ca.Code = TableauxOG.ParamBalanceCloture.Code2
                ca.Libelle = TableauxOG.ParamBalanceCloture.Lib2
            Case "3"
                ca.Code = TableauxOG.ParamBalanceCloture.Code3
                ca.Libelle = TableauxOG.ParamBalanceCloture.Lib3
            Case "4"
                ca.Code = TableauxOG.ParamBalanceCloture.Code4
                ca.Libelle = TableauxOG.ParamBalanceCloture.Lib4
            Case "5"
                ' Account 5 takes Params.iCompta.DefExploitantApport and reads its label from the
                ' nomenclature.
                ca.Code = Params.iCompta.DefExploitantApport
                ca.Libelle = OutilsCompta.LireLibelleCompteNomenclature(ca.Code, dtl)
            Case "6"
                ca.Code = TableauxOG.ParamBalanceCloture.Code6
                ca.Libelle = TableauxOG.ParamBalanceCloture.Lib6
            Case "7"
                ca.Code = TableauxOG.ParamBalanceCloture.Code7
                ca.Libelle = TableauxOG.ParamBalanceCloture.Lib7
            Case Else
                ' An unknown number is logged and gets the placeholder code "000000", so the line
                ' is still written.
                Journal("Balance de clôture : impossible de déterminer le compte associé : " & ctp, True)
                ca.Code = "000000"
                ca.Libelle = "Impossible de déterminer le compte associé"
        End Select
        Return ca
    End Function


    ''' <summary>
    ''' Writes one opening balance line ("AN") with the same 22 fields as the entry lines.
    ''' </summary>
    Private Sub CumulerMontantBalance(ByVal datedebut As Date, ByVal dateecriture As Date, ByVal compte As String, _
  ByVal comptetres As String, ByVal libelle As String, ByVal compteecriture As String, ByVal libelleecriture As String, _
  ByVal dc As eDebitCredit, ByVal montant As Double, ByVal sep As String, ByVal swd As StreamWriter, Optional ByVal soldeini As Double = 0)

        Dim c As String = """"
        c = ""
        Dim legenditure As String = ""

        Dim CatCompte As String
        ' A treasury account is typed "DEP" without a lookup; any other account takes its type
        ' from the nomenclature.
        CatCompte = IIf(comptetres = "", OutilsCompta.LireTypeNomenclature(compte, TableLectureTypeCompte), "DEP")
        ' Nothing is written when the amount and the opening balance are both 0.
        If montant = 0 And soldeini = 0 Then Exit Sub
        ' Double keeps enough significant digits for the cents of any realistic balance.
        Dim solde As Double
        ' "DEP" negates the balance and the line then writes its negative, so an opening balance
        ' of 1500.5 appears as 1500.50 in the Debit field. For other types a positive balance
        ' appears negated.
        If CatCompte = "DEP" Then
            solde = -soldeini
        Else
            solde = soldeini
        End If
        legenditure = ""
        numeroecriture += 1
        legenditure = legenditure & c & "AN" & c & sep
        legenditure = legenditure & c & "AN" & c & sep
        legenditure = legenditure & c & Format(numeroecriture, "0") & c & sep
        legenditure = legenditure & c & Format(dateecriture, "yyyyMMdd") & c & sep
        legenditure = legenditure & c & compte & c & sep
        legenditure = legenditure & c & libelle & c & sep
        legenditure = legenditure & c & c & sep
        legenditure = legenditure & c & c & sep
        legenditure = legenditure & c & "AN" & c & sep
        legenditure = legenditure & c & Format(dateecriture, "yyyyMMdd") & c & sep
        legenditure = legenditure & c & "Solde " & libelle & c & sep
        ' The amount always goes in the Debit field, and the Credit field stays empty.
        legenditure = legenditure & c & Format(-solde, "0.00") & c & sep
        legenditure = legenditure & c & c & sep
        legenditure = legenditure & c & c & sep
        legenditure = legenditure & c & c & sep
        legenditure = legenditure & c & Format(dateecriture, "yyyyMMdd") & c & sep
        legenditure = legenditure & c & c & sep
        legenditure = legenditure & c & c & sep
        legenditure = legenditure & c & Format(dateecriture, "yyyyMMdd") & c & sep
        ' The treasury account number fills the ModeRglt field.
        legenditure = legenditure & c & comptetres & c & sep
        legenditure = legenditure & c & c & sep
        legenditure = legenditure & c & c & sep
        swd.Write(legenditure & vbCrLf)
    End Sub
End Module
