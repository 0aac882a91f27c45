Imports System.IO
Imports Valreren.Kernel.Outils
Imports Valreren.Kernel.OutilsBD
Imports Valreren.Kernel.Params
Imports DAO

Public Module StructureBase
    ''' <summary>
    ''' Shared by the helper routines. These are valid only while compare_bd has them open,
    ''' between its OpenDatabase calls and its Close calls.
    ''' </summary>
    Private mydbold As DAO.Database
    Private mydbref As DAO.Database

    ''' <summary>
    ''' Shared log path for every routine in this module. An empty value turns logging off, and
    ''' each entry point sets it before it writes.
    ''' </summary>
    Private m_CheminJournal As String = ""
    ''' <summary>
    ''' A single engine serves every routine here, so BeginTrans and CommitTrans act on its
    ''' default workspace.
    ''' </summary>
    Private DAODBEngine_definst As New DAO.DBEngineClass

    ''' <summary>
    ''' Verifie la structure d'une base de donnee
    ''' </summary>
    ''' <param name="CheminBaseReference">Chemin de la table de reference</param>
    ''' <param name="CheminBase">Chemin de la table a mettre a jour</param>
    ''' <param name="AvecEcran">Mode ecran ou console</param>
    ''' <param name="SelonVersion">Prise en compte de la version du produit pour effectuer la verification</param>
    Public Function VerifierStructureBase(ByVal CheminBaseReference As String,
                                          ByVal CheminBase As String,
                                          Optional ByVal AvecEcran As Boolean = True,
                                          Optional ByVal SelonVersion As Boolean = False) As Boolean

        Const NUM_VERSION As Integer = 70001

        If Not File.Exists(CheminBaseReference) Then
            Throw New FileNotFoundException("Le fichier " & CheminBaseReference & " est introuvable.")
        End If
        If Not File.Exists(CheminBase) Then
            Throw New FileNotFoundException("Le fichier " & CheminBase & " est introuvable.")
        End If

        Dim CnxRef As OleDb.OleDbConnection = Nothing
        Dim Cnx As OleDb.OleDbConnection = Nothing
        Dim EcranStructure As frmVerifierStructureBase = Nothing
        Try

            CnxRef = New OleDb.OleDbConnection(iSysteme.Connexion & CheminBaseReference)
            CnxRef.Open()

            Cnx = New OleDb.OleDbConnection(iSysteme.Connexion & CheminBase)
            Cnx.Open()

            Dim VersionReference As Integer = NothingDonneZero(LireElement("select valeur from agfsys6 where cle = 'SYS' and code = 'VERSION'", CnxRef, Nothing))
            Dim VersionBase As Integer = NothingDonneZero(LireElement("select valeur from agfsys6 where cle = 'SYS' and code = 'VERSION'", Cnx, Nothing))

            Dim VerifierLaStructure As Boolean = True
            If SelonVersion Then
                ' Comparaison de la version minimale de la structure et de la version de la base
                If IIf(VersionBase = 0, NUM_VERSION, VersionBase) >= IIf(VersionReference = 0, NUM_VERSION, VersionReference) Then
                    VerifierLaStructure = False
                End If
            End If

            If VerifierLaStructure Then

                ' The log file MajBase.log sits in the application's startup folder.
                Dim CheminJournal As String = Application.StartupPath
                AjouterAntislash(CheminJournal)
                CheminJournal &= "MajBase.log"
                If AvecEcran Then
                    EcranStructure = New frmVerifierStructureBase
                    EcranStructure.Cursor = Cursors.WaitCursor
                    EcranStructure.MdiParent = iSysteme.MainForm
                    EcranStructure.Show()
                    EcranStructure.CheminBase.Text = CheminBase
                    ' compare_bd calls Application.DoEvents after each table, which keeps this
                    ' form repainting during the run.
                    compare_bd(CheminBaseReference, CheminBase, CheminJournal, EcranStructure.Texte, EcranStructure.Gauge, EcranStructure.Message)
                    Attendre(2)
                    EcranStructure.Fermer()
                    EcranStructure = Nothing
                Else
                    compare_bd(CheminBaseReference, CheminBase, CheminJournal)
                End If

                ' The version is written when the base had none, even if the values compare
                ' equal, or when the base is older. Example: base 0 and reference 0 store
                ' 70001.
                If VersionBase = 0 Or IIf(VersionBase = 0, NUM_VERSION, VersionBase) < IIf(VersionReference = 0, NUM_VERSION, VersionReference) Then
                    SauverParametre(Cnx, "AGFSYS6", "SYS", "VERSION",
                                    IIf(VersionReference = 0, NUM_VERSION, VersionReference),
                                    Double.MinValue, Nothing, Nothing, Nothing)
                End If
            End If

            ' The chart of accounts check runs whether or not the structure check was skipped.
            VerifierPlanComptable(CnxRef, Cnx, CheminBaseReference, CheminBase)

        Catch ex As OleDb.OleDbException
            If LireErreurOleDB(ex) = "3343" Then
                ' Unrecognized database format.
            Else
                AfficherException(ex, "", "")
            End If
            ' Error 3343 is swallowed and the function still returns True, so the caller
            ' carries on as if the check had passed.
            Return True
        Catch ex As Exception
            If AvecEcran AndAlso EcranStructure IsNot Nothing Then
                EcranStructure.Fermer()
                EcranStructure = Nothing
            End If
            AfficherException(ex, "", "")
            Return False
        Finally
            If Not IsNothing(CnxRef) AndAlso CnxRef.State = ConnectionState.Open Then
                CnxRef.Close()
            End If
            If Not IsNothing(Cnx) AndAlso Cnx.State = ConnectionState.Open Then
                Cnx.Close()
            End If

        End Try

        Return True

    End Function

    Public Sub VerifierPlanComptable(ByVal dcref As OleDb.OleDbConnection, ByVal dc As OleDb.OleDbConnection, ByVal CheminBaseReference As String, ByVal CheminBase As String)

        Try
            Dim VersionReference As Integer = NothingDonneZero(LireElement("select valeur from agfsys6 where cle = 'SYS' and code = 'VERSIONPLANCOMPTABLE'", dcref, Nothing))
            Dim VersionBase As Integer = NothingDonneZero(LireElement("select valeur from agfsys6 where cle = 'SYS' and code = 'VERSIONPLANCOMPTABLE'", dc, Nothing))

            ' Comparaison de la version minimale de la structure et de la version de la base
            If IIf(VersionBase = 0, 200601, VersionBase) < IIf(VersionReference = 0, 200601, VersionReference) Then

                OutilsDev.Journal("Mise a jour du plan comptable de '" & CheminBase & "' a partir de '" & CheminBaseReference & "'", True)
                OutilsDev.Journal("    (Detail de la mise a jour dans le fichier 'MajBase.log')", True)

                m_CheminJournal = Application.StartupPath
                AjouterAntislash(m_CheminJournal)
                m_CheminJournal &= "MajBase.log"

                AjouterAuJournal("***** Début de la mise à jour du plan comptable")

                AjouterAuJournal("***** Fin de la mise à jour du plan comptable")

                ' The new version is stored only when the base was older than the reference.
                SauverParametre(dc, "AGFSYS6", "SYS", "VERSIONPLANCOMPTABLE", IIf(VersionReference = 0, 200601, VersionReference), Double.MinValue, Nothing, Nothing, Nothing)
            End If

        Catch ex As OleDb.OleDbException
            If LireErreurOleDB(ex) = "3343" Then
                ' Unrecognized database format.
            Else
                AfficherException(ex, "", "")
            End If

        Catch ex As Exception
            AfficherException(ex, "", "")
        End Try

    End Sub

    ''' <summary>
    ''' Procedure commentee de compare_bd()
    ''' </summary>
    ''' Compare la structure de 2 bases de données Agathe
    ''' 1ere utilisation  : 
    ''' Mise a jour automatique de la structure des bases de donnees des utilisateurs
    ''' en fonction d'une base Agathe de reference : la demo_4p
    ''' 2ème utilisation
    ''' Contrôle de la structure des bases de données utilisées par les logiciels de gestion 
    ''' à partir d'une base de données Agathe de référence
    ''' Paramètres: 
    ''' CheminBaseReference : base de donnees de reference
    ''' CheminBase          : Base de donnees des utilisateurs a mettre a jour 
    ''' CheminJournal       : Fichier de log de la mise a jour de la base
    ''' zonetexte           : controle sur lequel afficher les messages concernant les structures
    ''' zonegauge           : Controle pour afficher la progression du traitement
    ''' zonemessage         : Controle pour afficher les texte en cours de traitement
    ''' </param>
    Private Function compare_bd(ByRef CheminBaseReference As String,
                                ByRef CheminBase As String,
                                Optional ByVal CheminJournal As String = "",
                                Optional ByRef zonetexte As Control = Nothing,
                                Optional ByRef zonegauge As ProgressBar = Nothing,
                                Optional ByRef zonemessage As Control = Nothing) As Boolean

        Dim tableold As TableDef
        Dim tableref As TableDef
        Dim td As TableDef
        Dim i As Integer, s As String, l As Short, k As Short, ip As Integer, append As Boolean, ii As Short, tbold As String, ok As Short
        Dim j As Integer, trouvechamp As Short, modif As Short, jj As Integer, nouvelIndex As Index, ajoute As Short, idx As Integer, m As Integer, trouve As Short


        OutilsDev.Journal("Mise a jour de la structure de la base '" & CheminBase & "' a partir de '" & CheminBaseReference & "'", True)
        OutilsDev.Journal("    (Detail de la mise a jour dans le fichier 'MajBase.log')", True)
        ' Must be set before the first AjouterAuJournal call, or the opening lines are not
        ' logged.
        m_CheminJournal = CheminJournal

        AjouterAuJournal("***** Debut de la comparaison de structure")
        AjouterAuJournal("***** Base de référence : " & CheminBaseReference)
        AjouterAuJournal("***** Base mise à jour  : " & CheminBase)

        td = New TableDef
        If Not IsNothing(zonetexte) Then
            zonetexte.Text = ""
        End If
        Call afficherzonemessage(zonemessage, "+++++ Début de la comparaison des tables")

        ' DAO opens both files again, in shared mode, while the OleDb connections from
        ' VerifierStructureBase are still open.
        mydbref = Nothing
        mydbold = Nothing
        Try
            mydbref = DAODBEngine_definst.OpenDatabase(CheminBaseReference, False, False)
            mydbold = DAODBEngine_definst.OpenDatabase(CheminBase, False, False)

            If Not IsNothing(zonegauge) Then
                ' Both passes below step the gauge once per reference TableDef, system tables
                ' included. With 11 TableDefs the maximum is 20 while 22 steps are attempted; the
                ' bound checks stop it at 20.
                zonegauge.Maximum = (mydbref.TableDefs.Count - 1) * 2
                zonegauge.Value = 0
            End If
            Application.DoEvents()
            For i = 0 To mydbref.TableDefs.Count - 1
                ' Access system tables (MSys prefix) are never compared or copied.
                If Left$(mydbref.TableDefs(i).Name, 4) <> "MSys" Then
                    Call afficherzonemessage(zonemessage, "Contrôle de la table : " & mydbref.TableDefs(i).Name)
                    append = False
                    'Comparaison des noms
                    s = mydbref.TableDefs(i).Name
                    l = Len(s)
                    ' This clears any tempo table left in the base, so it is never scanned as a
                    ' candidate match below.
                    delete_table("tempo", zonetexte)
                    For k = 0 To mydbold.TableDefs.Count - 1
                        ii = Len(mydbold.TableDefs(k).Name)
                        tbold = mydbold.TableDefs(k).Name
                        If ii > l Then
                            ' A base table matches a reference table when the names are equal or
                            ' when it starts with the reference name plus "_". So reference
                            ' "CLIENT" updates both "CLIENT" and "CLIENT_B", and one reference
                            ' table can drive several base tables.
                            ok = CShort(mydbold.TableDefs(k).Name = mydbref.TableDefs(i).Name Or _
                                        Left$(mydbold.TableDefs(k).Name, l + 1) = s & "_")
                        Else
                            ok = CShort(mydbold.TableDefs(k).Name = mydbref.TableDefs(i).Name)
                        End If
                        'trouve il compare les champs
                        If ok <> 0 Then
                            append = True

                            'verifie les champs
                            For j = 0 To mydbref.TableDefs(mydbref.TableDefs(i).Name).Fields.Count - 1
                                trouvechamp = False
                                ' Field names are matched case-insensitively.
                                For jj = 0 To mydbold.TableDefs(tbold).Fields.Count - 1
                                    If UCase$(mydbold.TableDefs(tbold).Fields(jj).Name) = UCase$(mydbref.TableDefs(mydbref.TableDefs(i).Name).Fields(j).Name) Then
                                        trouvechamp = True
                                        modif = 0
                                        ' A field is only ever enlarged, never shrunk. Sizes are
                                        ' compared as numbers through Val.
                                        If Val(mydbref.TableDefs(mydbref.TableDefs(i).Name).Fields(j).Size) > Val(mydbold.TableDefs(tbold).Fields(jj).Size) Then
                                            'agrandir le champ
                                            modif = True
                                        End If
                                        If Val(mydbold.TableDefs(tbold).Fields(jj).Type) = 10 Or Val(mydbold.TableDefs(tbold).Fields(jj).Type) = 12 Then
                                            'champ texte ou memo 
                                            If mydbold.TableDefs(tbold).Fields(jj).AllowZeroLength <> True Then
                                                mydbold.TableDefs(tbold).Fields(jj).AllowZeroLength = True
                                            End If

                                        End If
                                        If modif Then
                                            ' modif_table rebuilds the whole table from the
                                            ' reference definition and keeps its rows. The
                                            ' TableDefs collection is refreshed afterwards so
                                            ' later lookups see the recreated table.
                                            modif_table(Trim(mydbref.TableDefs(i).Name), Trim(tbold), zonetexte)
                                            mydbold.TableDefs.Refresh()
                                            jj = 0
                                        End If
                                        Exit For
                                    End If
                                Next jj
                                If Not trouvechamp Then
                                    'ajouter le champ  
                                    ajout_champ(Trim(tbold),
                                                Trim(mydbref.TableDefs(mydbref.TableDefs(i).Name).Fields(j).Name),
                                                Trim(mydbref.TableDefs(mydbref.TableDefs(i).Name).Fields(j).Type),
                                                Val(mydbref.TableDefs(mydbref.TableDefs(i).Name).Fields(j).Size),
                                                Val(mydbref.TableDefs(mydbref.TableDefs(i).Name).Fields(j).Attributes),
                                                mydbref.TableDefs(mydbref.TableDefs(i).Name).Fields(j).AllowZeroLength,
                                                zonetexte)
                                End If
                            Next
                        End If
                    Next k
                    ' The reference table is created in the base only when no base table matched
                    ' by name or prefix.
                    If append = False Then
                        ajout_table(Trim(mydbref.TableDefs(i).Name), Trim(mydbref.TableDefs(i).Name), zonetexte)
                    End If
                End If
                If Not IsNothing(zonegauge) Then
                    If zonegauge.Value + 1 <= zonegauge.Maximum Then
                        zonegauge.Value = zonegauge.Value + 1
                    End If
                End If
                Application.DoEvents()
            Next i
            Call afficherzonemessage(zonemessage, "+++++ Fin de la comparaison des tables")
            Call afficherzonemessage(zonemessage, "+++++ Début de la comparaison des index")
            mydbref.TableDefs.Refresh()
            mydbold.TableDefs.Refresh()
            ' This index pass runs only after every table has been added or rebuilt. SELECT INTO
            ' in modif_table creates no indexes, and this pass puts back the ones the reference
            ' has.
            For i = 0 To mydbref.TableDefs.Count - 1

                If Left$(mydbref.TableDefs(i).Name, 4) <> "MSys" Then
                    'comparaison des index 
                    Call afficherzonemessage(zonemessage, "Contrôle des index de la table : " & mydbref.TableDefs(i).Name)
                    ajoute = 0
                    'Comparaison des noms
                    s = mydbref.TableDefs(i).Name
                    l = Len(s)
                    For k = 0 To mydbold.TableDefs.Count - 1
                        ii = Len(mydbold.TableDefs(k).Name)
                        tbold = mydbold.TableDefs(k).Name
                        If ii > l Then
                            'verif aussi  si table_nouveau contient la table (servnt ajout)
                            ok = CShort(mydbold.TableDefs(k).Name = mydbref.TableDefs(i).Name Or _
                                        Left$(mydbold.TableDefs(k).Name, l + 1) = s & "_")
                        Else
                            ok = CShort(mydbold.TableDefs(k).Name = mydbref.TableDefs(i).Name)
                        End If
                        'trouve on compare les index
                        If ok = -1 Then
                            ' Despite the names, tableold comes from the reference database and
                            ' tableref from the base being updated. Indexes are copied from
                            ' tableold into tableref.
                            tableold = mydbref.TableDefs(mydbref.TableDefs(i).Name)
                            tableref = mydbold.TableDefs(mydbold.TableDefs(k).Name)

                            For idx = 0 To tableold.Indexes.Count - 1
                                trouve = 0
                                For m = 0 To tableref.Indexes.Count - 1
                                    ' Index names are compared case-insensitively, except
                                    ' PrimaryKey, which must match exactly.
                                    If (UCase$(tableold.Indexes(idx).Name) = UCase$(tableref.Indexes(m).Name) And UCase$(tableref.Indexes(m).Name) <> "PRIMARYKEY") Or _
                                       (tableold.Indexes(idx).Name = tableref.Indexes(m).Name And UCase$(tableref.Indexes(m).Name) = "PRIMARYKEY") Then

                                        trouve = -1 'existe le meme index
                                        Exit For
                                    End If
                                Next m
                                If trouve = 0 Then
                                    ajouterzonetexte(zonetexte, "      Ajout de l'index " & (tableold.Indexes(idx).Name) & " dans " & tbold)
                                    'index absent dans ancienne table
                                    nouvelIndex = tableref.CreateIndex(tableold.Indexes(idx).Name)
                                    'remplir avec les attributs de l'index de reference
                                    If tableold.Indexes(idx).Primary Then
                                        For ip = 0 To tableref.Indexes.Count - 1
                                            If tableref.Indexes(ip).Primary Then
                                                tableref.Indexes.Delete(tableref.Indexes(ip).Name)
                                                Exit For
                                            End If
                                        Next ip
                                        nouvelIndex.Primary = True
                                    Else
                                        nouvelIndex.Primary = False
                                    End If

                                    If tableold.Indexes(idx).Unique Then
                                        nouvelIndex.Unique = True
                                    Else
                                        nouvelIndex.Unique = False
                                    End If
                                    If tableold.Indexes(idx).Required Then
                                        nouvelIndex.Required = True
                                    Else
                                        nouvelIndex.Required = False
                                    End If
                                    If tableold.Indexes(idx).IgnoreNulls Then
                                        nouvelIndex.IgnoreNulls = True
                                    Else
                                        nouvelIndex.IgnoreNulls = False
                                    End If
                                    If tableold.Indexes(idx).Clustered Then
                                        nouvelIndex.Clustered = True
                                    Else
                                        nouvelIndex.Clustered = False
                                    End If
                                    ' The new index takes the field list of the reference index,
                                    ' so those fields must already exist in the base table. The
                                    ' table pass above guarantees this.
                                    nouvelIndex.Fields = tableold.Indexes(idx).Fields

                                    tableref.Indexes.Append(nouvelIndex)
                                End If
                            Next idx
                        End If
                    Next k
                End If
                If Not IsNothing(zonegauge) Then
                    If zonegauge.Value + 1 <= zonegauge.Maximum Then
                        zonegauge.Value = zonegauge.Value + 1
                    End If
                End If
                Application.DoEvents()
            Next i
        Finally
            If Not IsNothing(mydbold) Then mydbold.Close()
            If Not IsNothing(mydbref) Then mydbref.Close()
        End Try
        Call afficherzonemessage(zonemessage, "+++++ Fin de la comparaison des index")
        Call afficherzonemessage(zonemessage, "")
        AjouterAuJournal("***** Fin de la comparaison de structure")

        compare_bd = True
        Application.DoEvents()
    End Function

    ''' <summary>
    ''' Procedure commentee de ajout_champ()
    ''' </summary>
    ''' Procedure d'ajout de champ
    ''' Paramètres: 
    ''' vtable          : table à modifier
    ''' vfield          : champ à ajouter
    ''' vtype           : type de champ 
    ''' vsize           : taille du champ
    ''' vattributes     : attributes du champ (autoincrement etc...)
    ''' ztext           : texte 
    ''' </param>
    Private Sub ajout_champ(ByRef vtable As String, _
                            ByRef vfield As String, _
                            ByRef vtype As String, _
                            ByRef vsize As Short, _
                            ByRef vattributes As Integer, _
                            ByRef vallowZeroLength As Boolean, _
                            ByRef ztext As Control)
        Dim newField As Field = New FieldClass
        Call ajouterzonetexte(ztext, "      Ajout du champ " & vfield & " dans table " & vtable)
        newField = New FieldClass
        ' The append runs inside a transaction on the shared DBEngine.
        DAODBEngine_definst.BeginTrans()
        newField.Name = vfield
        newField.Type = CShort(vtype)
        newField.Size = vsize
        newField.Attributes = vattributes
        ' Types 10 and 12 are DAO Text and Memo. AllowZeroLength applies only to those types,
        ' so it is set only for them.
        If newField.Type = 10 Or newField.Type = 12 Then
            newField.AllowZeroLength = vallowZeroLength
        End If

        Try
            mydbold.TableDefs(vtable).Fields.Append(newField)
        Catch
            DAODBEngine_definst.Rollback()
            Throw
        End Try
        DAODBEngine_definst.CommitTrans()
    End Sub

    ''' <summary>
    ''' Procedure commentee de ajout_table()
    ''' </summary>
    ''' Procedure d'ajout de table
    ''' Paramètres: 
    ''' vtable via vtablem : table à ajouter
    ''' ztext vtable       : texte à afficher 
    '''</param>
    Private Sub ajout_table(ByRef vtablem As String, ByRef vtable As String, ByRef ztext As Control)
        Call ajouterzonetexte(ztext, "      Ajout de la table " & vtable)
        Dim td As TableDef = New TableDef
        Dim m(150) As Field
        Dim i As Integer
        Dim j As Integer
        For j = 0 To 150
            m(j) = New FieldClass
        Next
        td = New TableDef
        DAODBEngine_definst.BeginTrans()
        td.Name = Trim(vtable)

        For i = 0 To mydbref.TableDefs(vtablem).Fields.Count - 1
            If i > 150 Then
                'Il y a trop de champs... on arrete
                AjouterAuJournal("Trop de champs dans la table " & vtable)
                Exit For
            End If
            m(i).Name = mydbref.TableDefs(vtablem).Fields(i).Name
            m(i).Type = mydbref.TableDefs(vtablem).Fields(i).Type
            m(i).Size = mydbref.TableDefs(vtablem).Fields(i).Size
            m(i).Attributes = mydbref.TableDefs(vtablem).Fields(i).Attributes
            If m(i).Type = 10 Or m(i).Type = 12 Then
                'champ texte ou memo
                m(i).AllowZeroLength = mydbref.TableDefs(vtablem).Fields(i).AllowZeroLength
            End If
            td.Fields.Append(m(i))
        Next

        ' After the loop, i equals the field count. 0 therefore means the reference table has
        ' no fields, and nothing is appended to the base.
        If i = 0 Then
            Exit Sub
        End If

        Try
            mydbold.TableDefs.Append(td)
        Catch
            DAODBEngine_definst.Rollback()
            Throw
        End Try
        DAODBEngine_definst.CommitTrans()
    End Sub

    ''' <summary>
    ''' Procedure commentee de copy_table()
    ''' </summary>
    ''' Procedure de copie de table
    ''' Paramètres: 
    ''' vtable1 via vtable : première table
    ''' vtable2: seconde table
    ''' Ztext vtable2       : texte à afficher 
    '''</param>
    Private Sub copy_table(ByRef vtable1 As String, ByRef vtable2 As String, ByRef ztext As Control)
        Dim sql As String, rs1 As Recordset, rs2 As Recordset
        sql = "SELECT *  FROM [" & vtable1 & "]"
        rs1 = mydbold.OpenRecordset(sql)
        If Not (rs1.EOF And rs1.BOF) Then
            ' MoveLast followed by MoveFirst walks the whole recordset before the copy starts.
            rs1.MoveLast()
            sql = "SELECT *  FROM [" & vtable2 & "]"
            rs2 = mydbold.OpenRecordset(sql)

            rs1.MoveFirst()
            Do Until rs1.EOF

                DAODBEngine_definst.BeginTrans()
                ' A row whose copy or Update fails is reported, its transaction is rolled back
                ' and the copy stops.
                Try
                    rs2.AddNew()
                    Dim i As Integer
                    ' Values are copied by the field names of vtable1, so vtable2 must contain
                    ' every one of those fields.
                    For i = 0 To mydbold.TableDefs(vtable1).Fields.Count - 1
                        rs2.Fields(mydbold.TableDefs(vtable1).Fields(i).Name).Value = rs1.Fields(mydbold.TableDefs(vtable1).Fields(i).Name).Value
                    Next i
                    rs2.Update(UpdateTypeEnum.dbUpdateRegular)
                    DAODBEngine_definst.CommitTrans()
                Catch ex As Exception
                    DAODBEngine_definst.Rollback()
                    AfficherException(ex, "", "")
                    Throw
                End Try
                rs1.MoveNext()
            Loop
            rs2.Close()
        End If
        rs1.Close()
    End Sub

    ''' <summary>
    ''' Procedure commentee de delete_table()
    ''' </summary>
    ''' Procedure de suppression de table
    ''' Paramètres: 
    ''' vtable          : table à supprimer
    ''' Ztext           : texte à afficher 
    '''</param>
    Private Sub delete_table(ByRef vtable As String, ByRef ztext As Control)
        ' Deleting a table that does not exist is not an error. The handler sets rret to 0 and
        ' resumes, so the removal message is shown and logged only when the delete worked.
        On Error GoTo nodelete
        Dim rret As Short
        rret = -1

        DAODBEngine_definst.BeginTrans()
        mydbold.TableDefs.Delete(vtable)
        DAODBEngine_definst.CommitTrans()
        If rret Then
            Call ajouterzonetexte(ztext, "      Suppression de la table " & vtable)
        End If
        Exit Sub

nodelete:
        rret = 0
        Resume Next
    End Sub

    ''' <summary>
    ''' Procedure commentee de modif_table()
    ''' </summary>
    ''' Procedure de modification de la structure d'une table
    ''' Concerne uniquement la suppression et l'insertion de champ(s) 
    ''' Oblige par la suite  de recreer toutes les contraintes de la table 
    ''' Paramètres: 
    ''' vtref           : table de référence
    ''' vtold           : table à modifier
    ''' Ztext           : texte à afficher 
    ''' La procedure ne gere pas les index
    '''</param>
    Private Sub modif_table(ByRef vtref As String, ByRef vtold As String, ByRef ztext As Control)
        ' Order matters here. tempo is built from the reference definition, the rows are
        ' copied into it, the original is dropped and then recreated by SELECT INTO from
        ' tempo, and tempo is removed. Indexes are not carried over; compare_bd's index pass
        ' restores them.
        Dim sql As String
        delete_table(Trim("tempo"), ztext)
        ajout_table(Trim(vtref), Trim("tempo"), ztext)
        Call ajouterzonetexte(ztext, "      Copie des données de la table " & vtold & " dans tempo")
        copy_table(Trim(vtold), Trim("tempo"), ztext)
        delete_table(Trim(vtold), ztext)
        Call ajouterzonetexte(ztext, "      Création de la table " & vtold & " à partir de tempo")
        sql = "SELECT * INTO  [" & vtold & "] FROM TEMPO"
        mydbold.Execute(sql)
        delete_table(Trim("tempo"), ztext)

    End Sub

    ''' <summary>
    ''' Procedure commentee de ajouterzonetexte()
    ''' Paramètres: 
    ''' zonetexte       : zone de texte à modifier
    ''' text            : texte à afficher
    '''</param>
    Private Sub ajouterzonetexte(ByVal zonetexte As Control, ByVal text As String)
        If Not IsNothing(zonetexte) Then
            ' Text is trimmed and appended on a new line on screen. Empty text is not written
            ' to the log.
            zonetexte.Text &= text.Trim() & vbCrLf
        End If
        If text.Length > 0 Then
            AjouterAuJournal(text)
        End If
    End Sub

    ''' <summary>
    ''' Procedure commentee de afficherzonemessage()
    ''' Paramètres: 
    ''' zonemessage       : zone de message à afficher
    ''' text            : texte à afficher
    '''</param>
    Private Sub afficherzonemessage(ByVal zonemessage As Control, ByVal text As String)
        If Not IsNothing(zonemessage) Then
            ' This replaces the message instead of appending to it. Empty text clears the
            ' screen field and is not logged.
            zonemessage.Text = text.Trim()
        End If

        If text.Length > 0 Then
            AjouterAuJournal(text)
        End If

    End Sub

    ''' <summary>
    ''' Procedure commentee de AjouterAuJournal()
    ''' Paramètres: 
    ''' msg             : message à ajouter au fichier journal
    '''</param>
    Private Sub AjouterAuJournal(ByRef msg As String)
        If Len(m_CheminJournal) <> 0 Then
            Try
                Dim m As String
                ' The timestamp uses the current culture's date format.
                m = Now
                ' File number 10 is fixed and the file is closed after every line. A failed
                ' write is silently ignored, so logging never stops the update.
                FileOpen(10, m_CheminJournal, OpenMode.Append)
                PrintLine(10, m & " -> " & msg)
                FileClose(10)
            Catch ex As Exception

            End Try

        End If
    End Sub

    ''' <summary>
    ''' Aplique certaines corrections specifiques ponctuelles sur la base de donnees 
    ''' afin de tenir compte de problemes techniques identifies en environnement client
    ''' </summary>
    ''' <remarks>
    ''' Ajout de code en fonction des evolution et problemes rencontres
    ''' </remarks>
    Public Sub AppliquerLesCorrectifs(Optional ByVal Forcer As Boolean = False)

        Dim Debug As String = ""

        ' Only the log path is set here. It points to MajBase.log in the startup folder.
        m_CheminJournal = Application.StartupPath
        AjouterAntislash(m_CheminJournal)
        m_CheminJournal &= "MajBase.log"


    End Sub

End Module
