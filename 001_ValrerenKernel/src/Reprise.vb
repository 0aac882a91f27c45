' Moves an accounting file's data between Visual FoxPro free tables and an Access database in both
' directions, and prepares a converted file. Two check functions open a FoxPro folder and look for
' marker rows: the euro setting in AGFSYS and a CSG label in AGFRUB. Foxpro2Access copies a list
' of tables row by row into Access, renaming and cleaning some columns and turning the 30 December
' 1899 date into null, then converts franc treasury balances to euros. Access2Foxpro does the
' reverse for the current user, writing null dates back as that same date and dropping rows
' flagged SUPPRIME. The remaining routines copy missing AGFPAR codes between bases, relocate the
' payslip background image path and copy the 2035.ini file.
#Region "Imports"
Imports System.IO
Imports System.Data
Imports OleDb
Imports System.Windows.Forms
#End Region

Public Module Reprise

#Region "Vérification des fichiers FOXPRO avant reprise"

    ''' <summary>
    ''' Vérifie que l'affichage des montants est en euros dans les données FOXPRO à importer 
    ''' </summary>
    ''' <returns>True si les données sont en Euros, false sinon</returns>
    Public Function VerifierTablesFoxproReelles(ByVal NumeroUtilisateur As Integer, Optional ByVal dossier_foxpro As String = "C:\WAG2035") As Boolean
        ' An Integer compared with Nothing is compared with zero, so user number 0 returns False
        ' without opening any folder.
        If NumeroUtilisateur = Nothing Then
            Return False
        End If

        Dim dossier As String = dossier_foxpro
        AjouterAntislash(dossier)
        ' The user number is appended as two digits after AjouterAntislash runs on the base path,
        ' so user 7 gives a folder ending in 07.
        dossier = dossier & Format(NumeroUtilisateur, "00")

        Dim vBase As OleDbConnection = Nothing
        Dim vBool As Boolean = True
        Try
            ' The Visual FoxPro OLE DB provider takes a folder as its data source and reads each
            ' table from its own .DBF file in that folder.
            vBase = New OleDbConnection("Provider=vfpoledb.1;Data Source=" & dossier & ";Collating Sequence=machine")
            vBase.Open()
            Dim valeur As Object = LireElement("select monnaie from agfsys where cle = 'VAT' and code = 'DOCKVAL'", vBase, Nothing)

            If IsNothing(valeur) Then
                'La clé VAT 'DOCKVAL' n'existe pas
                Return False
            Else
                ' CInt raises on a non-numeric value and the Catch turns that into False as well,
                ' so only a stored value of 2 gives True.
                If CInt(valeur) = 2 Then
                    '1 si Franc
                    '2 si Euro
                    Return True
                Else
                    Return False
                End If
            End If
        Catch ex As Exception
            Return False
        Finally
            ' Finally also runs after each Return inside the Try, so the connection is closed on
            ' every path.
            If Not IsNothing(vBase) Then
                If vBase.State = ConnectionState.Open Then vBase.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Vérifie si c'est la version 2 des tables FOXPRO qui est utilisée 
    ''' </summary>
    ''' <param name="dossier_foxpro"> Dossier contenant les tables FOXPRO à importer</param>
    ''' <returns>True si la version utilisée est supportée</returns>
    Public Function VerifierVersionTablesFoxpro(ByVal dossier_foxpro As String) As Boolean
        Dim vBase As OleDbConnection = Nothing
        Dim vBool As Boolean = True
        Try
            ' Unlike the previous function, the folder is used exactly as given, with no user
            ' number appended.
            vBase = New OleDbConnection("Provider=vfpoledb.1;Data Source=" & dossier_foxpro & ";Collating Sequence=machine")
            vBase.Open()
            ' The supported version is recognised by any AGFRUB row with code 14 whose label
            ' starts with CSG.
            Dim valeur As Object = LireElement("select libelle from agfrub where code = '14' and libelle like 'CSG%'", vBase, Nothing)
            If IsNothing(valeur) Then
                ' A missing row and a failure to open or query show different messages (Err00084
                ' and Err00085), but both give False.
                MessageErreur("MsgErreur", "Err00084", "", "", Nothing, Nothing)
                vBool = False
            End If
        Catch ex As Exception
            MessageErreur("MsgErreur", "Err00085", "", "", Nothing, Nothing)
            vBool = False
        Finally
            If Not IsNothing(vBase) Then
                If vBase.State = ConnectionState.Open Then vBase.Close()
            End If
        End Try
        Return vBool
    End Function

#End Region

#Region "Import des données d'une comptabilité des fichiers FOXPRO vers ACCESS"

    ''' Procedure lancant l'importation de toutes les tables dans la comptabilité
    Public Function Foxpro2Access(ByVal dossier_foxpro As String, ByVal tables() As String, ByVal base_access As String, ByVal effacer_tables_access As Boolean, _
                                  Optional ByRef ProgressTable As ProgressBar = Nothing, Optional ByRef ProgressLigne As ProgressBar = Nothing, Optional ByRef texte_progression As Label = Nothing, _
                                  Optional ByVal UpdateAchaqueLigne As Boolean = False, Optional ByRef ErreursRencontrees As Boolean = False) As Boolean

        ' Copies each named table from the FoxPro folder into the same-named Access table,
        ' optionally emptying the Access tables first. The progress bars and label are optional
        ' and are only touched when supplied.
        Journal("Importation de la comptabilite '" & dossier_foxpro & "' dans '" & base_access & "'", True)
        Dim tableCourante As String = ""
        If Not IsNothing(ProgressTable) Then ProgressTable.Value = 0
        Dim base As OleDbConnection
        Dim BaseFoxPro As OleDbConnection
        Dim result As Boolean = True
        Try
            ' The Access connection string is the system provider prefix followed by the database
            ' path. If either open fails, the error is shown and False is returned; only the
            ' Access connection is closed there.
            base = New OleDbConnection(Params.iSysteme.Connexion & base_access)
            base.Open()
            BaseFoxPro = New OleDbConnection("Provider=vfpoledb.1;Data Source=" & dossier_foxpro & ";Collating Sequence=machine")
            BaseFoxPro.Open()
        Catch ex As Exception
            AfficherException(ex, "", "")
            If Not IsNothing(base) Then base.Close()
            Return False
        End Try
        Try
            ' Table names are concatenated into the SQL, so each must be a plain table name that
            ' exists in both bases.
            If effacer_tables_access Then
                For Each table As String In tables
                    tableCourante = table
                    Dim maLiaisonBis As New OleDbCommand("delete from " & table, base)
                    maLiaisonBis.ExecuteNonQuery()
                    If Not IsNothing(ProgressTable) Then ProgressTable.Value += 1
                Next
            End If


            If Not IsNothing(ProgressTable) Then
                ProgressTable.Minimum = 0
                ' The bar counts tables: 14 names give an upper bound of 13, so Maximum is 14 with
                ' one step per table.
                ProgressTable.Maximum = tables.GetUpperBound(0) + 1
                ProgressTable.Value = 0
            End If

            For Each table As String In tables
                tableCourante = table
                If Not IsNothing(ProgressTable) Then ProgressTable.Value += 1

                ' charger toutes les donnees de la table de la base de donnees FoxPro
                Dim da As New OleDbDataAdapter("select * from " & table, BaseFoxPro)

                ' charger toutes les donnees de la table de la base de donnees Access
                Dim daAccess As New OleDbDataAdapter("select * from " & table, base)

                ' creer une commande de mise a jour dynamique pour pousser les mises a jour via DataAdapter
                Dim cb As New OleDbCommandBuilder(daAccess)

                'creer le DataTable
                Dim dt As New DataTable
                Try
                    ' If the FoxPro read fails, dt stays empty and the table gets no rows, while
                    ' the import goes on with the next table. A missing AGFRAP is accepted
                    ' silently when the provider message says the table does not exist.
                    da.Fill(dt)
                Catch ex As Exception
                    If table.ToLower = "agfrap" And InStr(ex.Message, "does not exist") Then
                        'ok : la table AGFRAP n'etait pas forcement utilisee
                    Else
                        AfficherException(ex, "", "Erreur de lecture de la table '" & table & "' de '" & dossier_foxpro & "' : certaines données ne seront pas importées")
                        ErreursRencontrees = True
                    End If
                End Try

                Dim transferEnCours As Integer = dt.Rows.Count
                If Not IsNothing(ProgressLigne) Then
                    ProgressLigne.Minimum = 0
                    ProgressLigne.Maximum = transferEnCours
                    ProgressLigne.Value = 0
                End If

                Dim dtAccess As New DataTable
                ' dtAccess receives only the Access schema and no rows, so every row added below
                ' is new and Update inserts it.
                daAccess.FillSchema(dtAccess, SchemaType.Mapped)

                'Déterminer le nombre de colonnes à exporter
                Dim nbColFinal As Integer
                ' For AGFNOM only column index 0 is read, so only the first FoxPro column of each
                ' row is copied.
                If table.ToLower() = "agfnom" Then
                    'on doit parcourir toutes les colonnes du dataTable autant de fois qu'il a de lignes ...
                    nbColFinal = 0
                Else
                    nbColFinal = dt.Columns.Count - 1
                End If
 
                Dim i As Integer
                Dim j As Integer = 0
                ' Starting the counter this high makes the first row always pass the threshold
                ' test below, so the label and the first intermediate Update happen at once.
                Dim progressionEcran As Integer = 999999

                'Création de la structure de la dataTable, et la mettre dans la table de destination
                dtAccess = New DataTable
                daAccess.FillSchema(dtAccess, SchemaType.Mapped)

                'récupérer les données
                Dim datecomp As New Date(1899, 12, 30)
                For Each r As DataRow In dt.Rows
                    Dim newRow As DataRow = dtAccess.NewRow
                    Dim nomCol As String
                    For i = 0 To nbColFinal
                        ' A column named MOD in any table goes into MOD6 in Access; Access2Foxpro
                        ' maps MOD6 back to MOD.
                        If dt.Columns.Item(i).ColumnName.ToUpper = "MOD" Then
                            'traitement pour AGFAMO
                            newRow.Item("MOD6") = r.Item(dt.Columns.Item(i).ColumnName)
                            nomCol = "MOD6"
                        ElseIf table.ToLower = "agfout" And dt.Columns.Item(i).ColumnName.ToLower = "libellé" Then
                            newRow.Item("LIBELLE") = r.Item(dt.Columns.Item(i).ColumnName)
                            nomCol = "LIBELLE"
                        ElseIf table.ToLower = "agfadm" And dt.Columns.Item(i).ColumnName.ToLower = "nom" Then
                            ' The name, label, reference and code columns picked out in these
                            ' branches go through TraiterStringPourReprise; every other column is
                            ' copied unchanged.
                            newRow.Item((dt.Columns.Item(i).ColumnName)) = TraiterStringPourReprise(r.Item(dt.Columns.Item(i).ColumnName))
                            nomCol = dt.Columns.Item(i).ColumnName.ToUpper
                        ElseIf table.ToLower = "agfnom" And dt.Columns.Item(i).ColumnName.ToLower = "nom" Then
                            newRow.Item((dt.Columns.Item(i).ColumnName)) = TraiterStringPourReprise(r.Item(dt.Columns.Item(i).ColumnName))
                            nomCol = dt.Columns.Item(i).ColumnName.ToUpper
                        ElseIf table.ToLower = "agfbro" And (dt.Columns.Item(i).ColumnName.ToLower = "lib" Or dt.Columns.Item(i).ColumnName.ToLower = "act" Or dt.Columns.Item(i).ColumnName.ToLower = "bqe" Or dt.Columns.Item(i).ColumnName.ToLower = "ref" Or dt.Columns.Item(i).ColumnName.ToLower = "tie") Then
                            newRow.Item((dt.Columns.Item(i).ColumnName)) = TraiterStringPourReprise(r.Item(dt.Columns.Item(i).ColumnName))
                            nomCol = dt.Columns.Item(i).ColumnName.ToUpper
                        ElseIf table.ToLower = "agfecr" And (dt.Columns.Item(i).ColumnName.ToLower = "lib" Or dt.Columns.Item(i).ColumnName.ToLower = "act" Or dt.Columns.Item(i).ColumnName.ToLower = "ref" Or dt.Columns.Item(i).ColumnName.ToLower = "tie") Then
                            newRow.Item(dt.Columns.Item(i).ColumnName) = TraiterStringPourReprise(r.Item(dt.Columns.Item(i).ColumnName))
                            nomCol = dt.Columns.Item(i).ColumnName.ToUpper
                        ElseIf table.ToLower = "agflib" And dt.Columns.Item(i).ColumnName.ToLower = "lib" Then
                            newRow.Item(dt.Columns.Item(i).ColumnName) = TraiterStringPourReprise(r.Item(dt.Columns.Item(i).ColumnName))
                            nomCol = dt.Columns.Item(i).ColumnName.ToUpper
                        ElseIf table.ToLower = "agfsys" And dt.Columns.Item(i).ColumnName.ToLower = "code" Then
                            newRow.Item((dt.Columns.Item(i).ColumnName)) = TraiterStringPourReprise(r.Item(dt.Columns.Item(i).ColumnName))
                            nomCol = dt.Columns.Item(i).ColumnName.ToUpper
                        ElseIf table.ToLower = "agfpar" And dt.Columns.Item(i).ColumnName.ToLower = "code" Then
                            newRow.Item((dt.Columns.Item(i).ColumnName)) = TraiterStringPourReprise(r.Item(dt.Columns.Item(i).ColumnName))
                            nomCol = dt.Columns.Item(i).ColumnName.ToUpper
                        Else
                            newRow.Item((dt.Columns.Item(i).ColumnName)) = r.Item(dt.Columns.Item(i).ColumnName)
                            nomCol = dt.Columns.Item(i).ColumnName.ToUpper
                        End If

                        ' nomCol is the Access column just written, which differs from the source
                        ' name for MOD and libellé, so the trim and date checks act on the stored
                        ' value. A null has type DBNull and passes both checks untouched.
                        If newRow.Item(nomCol).GetType Is GetType(String) Then newRow.Item(nomCol) = CType(newRow.Item(nomCol), String).Trim
                        If newRow.Item(nomCol).GetType Is GetType(Date) Then
                            If CType(newRow.Item(nomCol), Date) = datecomp Then
                                newRow.Item(nomCol) = DBNull.Value
                            Else
                                ' Years before 1899 are rebuilt from their last two digits: below
                                ' 20 gives 20xx, otherwise 19xx. For example, year 205 gives 05
                                ' and so 2005, and year 87 gives 1987; the result is assigned as
                                ' day/month/year text.
                                If CType(newRow.Item(nomCol), Date).Year < 1899 Then
                                    Dim annee As String = CType(newRow.Item(nomCol), Date).Year
                                    If IsNumeric(Right(annee, 2)) Then
                                        Dim ann As Integer = CInt(Val(Right(annee, 2)))
                                        If ann < 20 Then
                                            ann += 2000
                                        Else
                                            ann += 1900
                                        End If
                                        newRow.Item(nomCol) = CType(newRow.Item(nomCol), Date).Day & "/" & CType(newRow.Item(nomCol), Date).Month & "/" & ann
                                    Else
                                        newRow.Item(nomCol) = DBNull.Value
                                    End If
                                End If
                            End If
                        End If
                    Next
                    dtAccess.Rows.Add(newRow)
                    ' j counts the rows added and feeds the messages and the row bar.
                    j += 1
                    progressionEcran += 1

                    ' The threshold is one hundredth of the row count. With 5000 rows it is 50:
                    ' the counter resets to 0 and must exceed 50, so the screen refreshes every 51
                    ' rows. With fewer than 100 rows the threshold is below 1, so every row
                    ' refreshes.
                    If progressionEcran > (transferEnCours / 100) Then
                        progressionEcran = 0

                        ' With UpdateAchaqueLigne, the rows added so far are written at each
                        ' refresh; Update accepts the rows it writes, so the final Update after
                        ' the loop sends only the rest. An error here is reported with the row
                        ' count and the loop continues.
                        If UpdateAchaqueLigne Then
                            Try
                                daAccess.Update(dtAccess)
                            Catch ex As Exception
                                AfficherException(ex, "", "Erreur pendant le transfert de la table '" & table & "', enregistrement " & CStr(j))
                                ErreursRencontrees = True
                            End Try
                        End If

                        If Not IsNothing(texte_progression) Then
                            texte_progression.Text = table.ToUpper & " : " & j & "/" & transferEnCours
                        End If
                        ' DoEvents lets the form repaint the bars and label during the long loop.
                        Application.DoEvents()
                    End If
                    If Not IsNothing(ProgressLigne) Then ProgressLigne.Value = j
                Next
                'maj de la table Access
                Try
                    ' This writes all rows not yet sent; a failure is reported and the next table
                    ' is still processed.
                    daAccess.Update(dtAccess)
                Catch ex As Exception
                    AfficherException(ex, "", "Erreur pendant le transfert de la table '" & table & "'")
                    ErreursRencontrees = True
                End Try
            Next

            'conversion en Euros du solde des comptes de trésorerie
            Dim daSys As New OleDbDataAdapter("select * from AGFSYS where CLE = 'MOD'", base)
            ' The builder supplies the UPDATE command used by daSys.Update for the changed rows.
            Dim cbSys As New OleDbCommandBuilder(daSys)
            Dim dtSys As New DataTable
            daSys.Fill(dtSys)
            For Each r As DataRow In dtSys.Rows
                If r.Item("MONNAIE") = "1" Then
                    r.Item("MONTANT") = Francs2Euros(CDbl(r.Item("MONTANT")))
                    r.Item("MONNAIE") = "2"
                End If
            Next
            Try
                daSys.Update(dtSys)
            Catch ex As Exception
                AfficherException(ex, "", "Erreur pendant la conversion en Euros du solde des comptes de trésorerie")
                ErreursRencontrees = True
            End Try
        Catch ex As Exception
            ' An error from the deletes, the schema reads or the AGFSYS read stops the remaining
            ' tables here.
            AfficherException(ex, "", "")
            ErreursRencontrees = True
        Finally
            BaseFoxPro.Close()
            base.Close()
        End Try
        ' result stays True once both connections are open, so callers learn of later problems
        ' only through ErreursRencontrees.
        Return result
    End Function

#End Region

#Region "export des données (ACCESS -----> Foxpro)"

    ''' <summary>
    ''' Copie l'ensemble des tables Access de l'utilisateur dans les tables Foxpro
    ''' </summary>
    ''' <returns>True si l'export a été effectué</returns>
    Public Function Access2Foxpro() As Boolean
        Dim utilisateur As Integer = Params.iUtilisateur.Numero
        ' The Access side is the user's already open connection, which this function neither opens
        ' nor closes.
        Dim BaseAccess As OleDb.OleDbConnection = Params.iUtilisateur.Base
        Dim BaseFoxPro As New OleDbConnection


        ' The folder is fixed: user 7 gives C:\WAG2035\07\. Sous Mono "C:\..." n'est pas un chemin : la clé
        ' AncienneVersion de la section Fichiers de la configuration donne alors le dossier à la place de C:\WAG2035.
        Dim dossier_foxpro As String = TraiterVariables(If(CStr(CType(System.Configuration.ConfigurationManager.GetSection("Fichiers"), Hashtable)("AncienneVersion")), "C:\WAG2035")) & "\" & Format(utilisateur, "00") & "\"
        ' The tables are emptied and then refilled in this order.
        Dim listetable() As String = {"agfsys", "agfadm", "agfamo", "agfbro", "agfecr", "agflex", "agflib", "agfnom", "agfout", "agfpar", "agfplc", "agfprm", "agfrub", "agfrap"}
        Dim msg As String = Ressources.LireChaine("Msg000117", False)
        msg = msg.Replace("%1", dossier_foxpro)
        ' Msg000117 is shown with %1 replaced by the folder; answering No cancels before any file
        ' is checked.
        If Confirmer("", "MsgAttention", msg, "", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then
            Return False
        End If

        'Vérifier la présence des tables FoxPro
        If Not Directory.Exists(dossier_foxpro) Then
            MessageErreur("Erreur", "Impossible d'exporter : le dossier '" & dossier_foxpro & "' n'existe pas...", "", "", Nothing, Nothing)
            Return False
        End If
        For Each table As String In listetable
            ' Each table must exist as a .DBF file. A missing AGFRAP is created by copying the
            ' AGFECR .DBF and .CDX, so it gets the AGFECR structure; any other missing file stops
            ' the export before anything is deleted.
            If Not File.Exists(dossier_foxpro & table & ".DBF") Then
                'Exception pour la table agfrap
                If table.ToUpper = "AGFRAP" Then
                    'on copie la table AGFECR pour avoir la table AGFRAP
                    File.Copy(dossier_foxpro & "agfecr.DBF", dossier_foxpro & "agfrap.DBF")
                    File.Copy(dossier_foxpro & "agfecr.CDX", dossier_foxpro & "agfrap.CDX")
                Else
                    MessageErreur("Erreur", "Impossible d'exporter : le fichier '" & dossier_foxpro & table & ".DBF' n'existe pas...", "", "", Nothing, Nothing)
                    Return False
                End If
            End If
        Next
        Dim bdeletetemp As Boolean
        Try
            bdeletetemp = False
            BaseFoxPro = New OleDbConnection("Provider=vfpoledb.1;Data Source=" & dossier_foxpro & ";Collating Sequence=machine")
            ' vider ses tables
            BaseFoxPro.Open()
            ' All listed FoxPro tables are emptied before any is refilled. An exception stops the
            ' loop, shows the error and returns False, and the tables not yet reached stay empty.
            For Each table As String In listetable
                Dim maLiaisonBis As New OleDbCommand("delete from " & table, BaseFoxPro)
                maLiaisonBis.ExecuteNonQuery()
            Next
            'Importer les données
            For Each table As String In listetable
                ' charger toutes les donnees de la table de la base de donnees Access
                Dim daAccess As New OleDbDataAdapter("select * from " & table, BaseAccess)
                ' charger toutes les donnees de la table de la base de donnees FoxPro
                Dim dAFox As New OleDbDataAdapter("select * from " & table, BaseFoxPro)
                ' creer une commande de mise a jour dynamique pour pousser les mises a jour via DataAdapter
                Dim cb As New OleDbCommandBuilder(dAFox)
                Dim dt As New DataTable
                Dim ds As New DataTable
                ' dt holds the Access rows, while ds receives only the FoxPro schema, so each row
                ' added is inserted by dAFox.Update.
                daAccess.Fill(dt)

                Dim newRowFox As DataRow
                ' Récupérer la structure de la dataTable FoxPro, et la mettre dans la table de destination
                ds = New DataTable
                dAFox.FillSchema(ds, SchemaType.Mapped)
                'Déterminer le nombre de colonnes à exporter
                Dim nbColFinal As Integer
                nbColFinal = dt.Columns.Count - 1
                Dim i As Integer
                'Création de la structure de la dataTable, et la mettre dans la table de destination
                ds = New DataTable
                dAFox.FillSchema(ds, SchemaType.Mapped)
                'récupérer les données
                Dim datecomp As New Date(1899, 12, 30)
                For Each row As DataRow In dt.Rows
                    newRowFox = ds.NewRow
                    ' The flag is reset for each row so that one deleted row does not drop the
                    ' next.
                    bdeletetemp = False
                    For i = 0 To nbColFinal
                        ' The Access ID column has no FoxPro counterpart and is skipped.
                        If dt.Columns.Item(i).ColumnName.ToUpper = "ID" Then
                            Continue For
                        ElseIf table.ToUpper = "AGFAMO" And dt.Columns.Item(i).ColumnName.ToUpper = "SUPPRIME" Then
                            ' In AGFAMO and AGFNOM, a SUPPRIME value of True leaves the whole row
                            ' out; the flag itself is never copied.
                            If row(dt.Columns.Item(i).ColumnName) = True Then bdeletetemp = True
                        ElseIf table.ToUpper = "AGFNOM" And dt.Columns.Item(i).ColumnName.ToUpper = "SUPPRIME" Then
                            If row(dt.Columns.Item(i).ColumnName) = True Then bdeletetemp = True
                        ElseIf dt.Columns.Item(i).ColumnName.ToUpper = "MOD6" Then
                            'traitement pour AGFAMO
                            newRowFox.Item("MOD") = row(dt.Columns.Item(i).ColumnName)
                        ElseIf table.ToLower = "agfout" And dt.Columns.Item(i).ColumnName.ToLower = "libelle" Then
                            newRowFox.Item("libellé") = row(dt.Columns.Item(i).ColumnName)
                        ElseIf dt.Columns.Item(dt.Columns.Item(i).ColumnName).DataType Is GetType(String) And ds.Columns(dt.Columns.Item(i).ColumnName).DataType Is GetType(Decimal) Then
                            'cas des champs BALMON et BALMOE : texte en access et numérique (décimal) en foxpro
                            newRowFox.Item(dt.Columns.Item(i).ColumnName) = Val(row(dt.Columns.Item(i).ColumnName))
                        Else
                            ' Null Access dates become 30 December 1899, which Foxpro2Access turns
                            ' back into null. Nulls of other types are left unassigned, so the new
                            ' row keeps its default value.
                            If IsDBNull(row(dt.Columns.Item(i).ColumnName)) Then
                                If ds.Columns(dt.Columns.Item(i).ColumnName).DataType Is GetType(Date) Then
                                    newRowFox.Item(dt.Columns.Item(i).ColumnName) = datecomp
                                End If
                            Else
                                newRowFox.Item(dt.Columns.Item(i).ColumnName) = row(dt.Columns.Item(i).ColumnName)
                            End If
                        End If
                    Next
                    If Not bdeletetemp Then ds.Rows.Add(newRowFox)
                Next
                'maj
                dAFox.Update(ds)
            Next
        Catch ex As Exception
            AfficherException(ex, "", "")
            Return False
        Finally
            If Not IsNothing(BaseFoxPro) Then
                If BaseFoxPro.State = ConnectionState.Open Then BaseFoxPro.Close()
            End If
        End Try
        ' The success message appears only after every table has been written.
        MessageInformation("", "Lib00168", "", "")
        Return True
    End Function

#End Region

#Region "Traitements similaires envers l'ensemble de la comptabilité"

    'Vérifie la présence des données présentes dans le fichier AGFPAR de la base d'origine dans le fichier AGFPAR de l'ensemble des comptabilités
    Public Sub CompleterAgfpar(ByVal baseorigine As String, ByVal basedestination As String)
        Dim iBase1 As OleDbConnection
        Dim data1 As DataTable
        Dim iBase2 As OleDbConnection
        Dim dataAccess2 As OleDbDataAdapter
        Dim cbSys As OleDbCommandBuilder
        Dim data2 As DataTable
        Try
            ' Both bases are opened with the system provider prefix followed by their paths.
            iBase1 = New OleDbConnection(Params.iSysteme.Connexion & baseorigine)
            iBase1.Open()
            data1 = LireTable("select * from agfpar", iBase1, Nothing)

            iBase2 = New OleDbConnection(Params.iSysteme.Connexion & basedestination)
            iBase2.Open()

            ' For each origin AGFPAR code, the destination is queried for that code through a
            ' positional parameter. Only absent codes are added, copying CODE, LIBELLE, MSWIN and
            ' DELIRIEN, and existing rows are never modified. Each insert is written at once.
            For Each rowpar As DataRow In data1.Rows
                dataAccess2 = New OleDbDataAdapter("select * from agfpar where code = ?", iBase2)
                dataAccess2.SelectCommand.Parameters.AddWithValue("?", rowpar.Item("CODE"))
                ' The builder gives Update the INSERT command for the new row.
                cbSys = New OleDbCommandBuilder(dataAccess2)
                data2 = New DataTable
                dataAccess2.Fill(data2)
                If data2.Rows.Count = 0 Then
                    Dim Rowpar2 As DataRow = data2.NewRow
                    Rowpar2.Item("CODE") = rowpar.Item("CODE")
                    Rowpar2.Item("LIBELLE") = rowpar.Item("LIBELLE")
                    Rowpar2.Item("MSWIN") = rowpar.Item("MSWIN")
                    Rowpar2.Item("DELIRIEN") = rowpar.Item("DELIRIEN")
                    data2.Rows.Add(Rowpar2)
                    dataAccess2.Update(data2)
                End If
            Next
        Catch ex As Exception
            ' An error stops the remaining codes, but codes already inserted stay in the
            ' destination.
            AfficherException(ex, "", "")
        Finally
            If Not IsNothing(iBase1) Then iBase1.Close()
            If Not IsNothing(iBase2) Then iBase2.Close()
        End Try
    End Sub

    'Recherche si l'image de fond des fiches de paies se trouve dans le dossier Wag2035, et organise son chemin d'accès
    Public Sub TraiterImageFond(ByVal base As String)
        Dim iBase1 As OleDbConnection = Nothing
        Try
            iBase1 = New OleDbConnection(Params.iSysteme.Connexion & base)
            iBase1.Open()
            Dim sRequete As String = "select texte from agfsys where cle = 'VAF' and code = 'IMAFOND'"
            Dim appli As String = LireElement(sRequete, iBase1, Nothing)
            ' When no path is read, the base is left unchanged.
            If appli IsNot Nothing Then
                If Not File.Exists(appli) Then
                    'image appartenant à un autre dossier, remplacer le chemin d'accès par une chaîne vide
                    Dim maLiaisonBis As New OleDbCommand("update agfsys set texte = '' where cle = 'VAF' and code = 'IMAFOND'", iBase1)
                    maLiaisonBis.ExecuteNonQuery()
                Else
                    'image présente : traiter le chemin d'accès à l'image
                    If appli.ToUpper.Contains("\WAG2035\") Then
                        Dim vPathNouveau As String = Params.iSysteme.CheminApplication
                        AjouterAntislash(vPathNouveau)
                        vPathNouveau &= Path.GetFileName(appli)
                        'effectuer la copie dans le dossier WAG2035 s'il n'y est pas déjà
                        If Not File.Exists(vPathNouveau) Then File.Copy(appli, vPathNouveau)
                        'traiter le chemin d'accès dans la base
                        Dim maLiaisonBis As New OleDbCommand("update agfsys set texte = ? where cle = 'VAF' and code = 'IMAFOND'", iBase1)
                        ' The new path is passed as a positional parameter, so its text reaches
                        ' the update exactly as built.
                        maLiaisonBis.Parameters.AddWithValue("?", vPathNouveau)
                        maLiaisonBis.ExecuteNonQuery()
                    End If
                End If
            End If
        Catch ex As Exception
            AfficherException(ex, "", "")
        Finally
            If Not IsNothing(iBase1) Then iBase1.Close()
        End Try
    End Sub

    ''' <summary>
    ''' procedure de traitement du fichier INI Wag2035
    ''' </summary>
    ''' <param name="DossierOrigine">Dossier contenant le fichier 2035.ini à copier</param>
    ''' <param name="DossierDestination">Dossier recevant le fichier 2035.ini</param>
    Public Sub TraiterFichierParametrage2035(ByVal DossierOrigine As String, ByVal DossierDestination As String)
        Dim vCheminOrigine As String = DossierOrigine
        Dim vCheminDestination As String = DossierDestination
        Try
            AjouterAntislash(vCheminOrigine)
            vCheminOrigine &= "2035.ini"
            AjouterAntislash(vCheminDestination)
            vCheminDestination &= "2035.ini"

            ' File.Copy without overwrite fails when the target exists, so the destination file is
            ' deleted first. If the origin has no 2035.ini, the destination ends up with none.
            If File.Exists(vCheminDestination) Then File.Delete(vCheminDestination)
            If File.Exists(vCheminOrigine) Then File.Copy(vCheminOrigine, vCheminDestination)
        Catch ex As Exception
            ' Any file error is shown and the routine returns normally.
            AfficherException(ex, "", "")
        End Try
    End Sub

#End Region

End Module
