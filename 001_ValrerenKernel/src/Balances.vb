' Builds the in-memory balance tables that the reports read, from archived entries in agfecr and,
' optionally, draft entries in agfbro, keeping only entries whose tie is null or empty. EdiBal1
' must run first. It creates wfbal1, wfbal2, wfbal3 and wfprep, fills wfbal1, and leaves
' per-treasury-code sums in the private arrays d, r and s and the checks in fdnp. EdiBal2 then
' reads wfbal1 and wfprep to fill wfbal2 and set lib_bd and mon_bd, and EdiBal3 reads d, r and s
' to fill wfbal3. When EdiBal1 returns True it leaves a wait window open in the shared m_attente,
' and EdiBal3 closes it. EdiBac runs on its own: it splits entries into before-range and in-range
' work tables, totals them per account and per treasury code, and publishes the result in wfbac.
Imports OleDb

Public Module Balances

    Public wfbal1 As DataTable      'work file balance de l'exercice 1
    Public wfbal2 As DataTable      'work file balance des comptes de résultat
    Public wfbal3 As DataTable      'work file balance de trésorerie
    ''' <summary>
    ''' Set by EdiBal3: True when any element of s is nonzero, that is when some treasury code had
    ''' entries in years before the one EdiBal1 processed.
    ''' </summary>
    Public ante As Boolean
    ''' <summary>
    ''' Both set only by EdiBal2: lib_bd takes resource Lib00163 when totrec - totdep is zero or
    ''' positive and Lib00164 otherwise, and mon_bd holds that difference.
    ''' </summary>
    Public lib_bd As String = ""    'libellé bénéfice ou déficit
    Public mon_bd As Double = 0     'bénéfice ou déficit
    ''' <summary>
    ''' Five rounded sums over "D" entries of the processed year, each adding mte*pct/100: index 0
    ''' for ctp 5 plus ctp 9 with rub below "32" or equal to "43", 1 for ctp 5, 2 for ctp 9 rub
    ''' "23", 3 for other ctp 9 rub below "32", 4 for ctp 9 rub "43". Index 0 therefore matches the
    ''' sum of 1 to 4, up to rounding.
    ''' </summary>
    Public fdnp(4) As Double        'contrôle des soldes résultat fiscal
    ''' <summary>
    ''' Running pro-rated totals in EdiBal1. q1 and q3 hold the current account's pct share for ctp
    ''' other than 5 and for ctp 5, and are reset at each account change. q2 and q4 hold the
    ''' remaining share over the whole year and become two summary rows of wfbal1.
    ''' </summary>
    Public q1, q2, q3, q4 As Double
    ''' <summary>
    ''' Indexed by the numeric treasury code 0 to 8. d sums "D" amounts of the processed year and r
    ''' sums the other amounts; s is the signed total of earlier years, with debits negative.
    ''' EdiBal3 reads all three after EdiBal1.
    ''' </summary>
    Private d(8), r(8), s(8) As Double
    'table de mvt comptables
    Private wfprep As DataTable
    ''' <summary>
    ''' Output of EdiBac: one row per account with typ "1", followed by one row per treasury code
    ''' with typ "2".
    ''' </summary>
    Public wfbac As DataTable
    ''' <summary>
    ''' mvt1 first collects entries dated before EdiBac's range; after mvt2 is merged into it, it is
    ''' reused to hold one totalled row per account.
    ''' </summary>
    Private mvt1 As DataTable       'work file balance par compte
    Private mvt2 As DataTable       'work file balance par compte
    ''' <summary>
    ''' Same split as mvt1/mvt2 but keyed by treasury code ctp; ctp1 is likewise reused for the
    ''' per-code totals.
    ''' </summary>
    Private ctp1 As DataTable       'work file balance par compte ctp
    Private ctp2 As DataTable       'work file balance par compte ctp
    Private ctp As DataTable        ' table de constantes de trésorerie(prétraitée pour edtions)
    ''' <summary>
    ''' Wait window shared across calls: EdiBal1 opens it, and EdiBal3 or EdiBac close it when it is
    ''' not Nothing.
    ''' </summary>
    Private m_attente As frmAttendre = Nothing


    ''' <summary>
    ''' Edition de la balance des comptes de l'exercice en cours
    ''' gérer les clôtures mensuelles: ou prises en compte du brouillard suivant que avecBrouillard est vrai ou faux
    ''' </summary>
    ''' 
    Public Function EdiBal1(ByVal ex As Integer, ByVal avecBrouillard As Boolean) As Boolean

        Dim wftot As DataTable          'work file du brouillard de l'exercice
        Dim sda As OleDbDataAdapter
        Dim wfecr As DataTable
        Dim montant As Double
        Dim row As DataRow
        Dim mtes() As Integer
        Dim sdacpt As OleDbDataAdapter
        Dim wfcpt As DataTable
        Dim clotb As Boolean
        Dim m As Integer
        Dim compte As String
        Dim fin As Boolean
        Dim ecr As DataRow
        Dim r1 As DataTable
        Dim i As Integer

        ' q, fdnp, d, r and s are zeroed on each call, so sums from an earlier run are not added
        ' in.
        q1 = 0
        q2 = 0
        q3 = 0
        q4 = 0

        '----------initialisation des balances
        For i = 0 To 4 : fdnp(i) = 0 : Next i
        For i = 0 To 8 : d(i) = 0 : r(i) = 0 : s(i) = 0 : Next i

        '----------table des écritures
        wftot = New DataTable
        wfprep = New DataTable
        ' The query supplies agfbro's column schema. wftot then receives the entries, and wfprep
        ' receives the ctp 9 rows kept for EdiBal2.
        wftot = OutilsBD.LireTable("SELECT * from AGFBRO where ID = 0", Params.iUtilisateur.Base, Nothing)
        wfprep = OutilsBD.LireTable("SELECT * from AGFBRO where ID = 0", Params.iUtilisateur.Base, Nothing)

        m_attente = OutilsEcran.OuvrirFenetreAttente("", "Msg000019")

        ' Draft entries are merged only when avecBrouillard is True; archived entries from agfecr
        ' are merged in either case, so one loop handles both sources.
        If avecBrouillard Then
            'ajout  des écritures non archivée du brouillard
            Dim sdabro As OleDbDataAdapter = New OleDbDataAdapter("select * from agfbro where (tie is null or tie = '')",
                Params.iUtilisateur.Base)
            Dim wfbro As DataTable = New DataTable
            sdabro.Fill(wfbro)
            If wfbro.Rows.Count > 0 Then wftot.Merge(wfbro)
        End If

        'ajout  des écritures archivées
        sda = New OleDbDataAdapter("select * from agfecr where (tie is null or tie = '')", Params.iUtilisateur.Base)
        wfecr = New DataTable
        sda.Fill(wfecr)
        If wfecr.Rows.Count > 0 Then wftot.Merge(wfecr)

        'calcul montants en euros
        mtes = New Integer() {4, 10}
        ' ConvertirEnEuros is applied to wftot before any summing, so every amount read later is
        ' already converted.
        OutilsBD.ConvertirEnEuros(wftot, 19, mtes)

        '----------table de récupération balance 1
        wfbal1 = New DataTable
        ' wfbal1 and wfbal2 share one layout; wfbal2 stays empty here and is filled by EdiBal2.
        wfbal1.Columns.Add("code", GetType(String))
        wfbal1.Columns.Add("libelle", GetType(String))
        wfbal1.Columns.Add("ref", GetType(String))
        wfbal1.Columns.Add("typ", GetType(String))
        wfbal1.Columns.Add("rub", GetType(String))
        wfbal1.Columns.Add("montant", GetType(Double))
        wfbal1.Columns.Add("patrim", GetType(Boolean))

        '----------table de récupération balance 2
        wfbal2 = New DataTable
        wfbal2.Columns.Add("code", GetType(String))
        wfbal2.Columns.Add("libelle", GetType(String))
        wfbal2.Columns.Add("ref", GetType(String))
        wfbal2.Columns.Add("typ", GetType(String))
        wfbal2.Columns.Add("rub", GetType(String))
        wfbal2.Columns.Add("montant", GetType(Double))
        wfbal2.Columns.Add("patrim", GetType(Boolean))

        '----------table de récupération balance 3
        wfbal3 = New DataTable
        ' wfbal3 is created here but filled only by EdiBal3 from d, r and s.
        wfbal3.Columns.Add("lib", GetType(String))
        wfbal3.Columns.Add("ant", GetType(Double))
        wfbal3.Columns.Add("deb", GetType(Double))
        wfbal3.Columns.Add("ent", GetType(Double))
        wfbal3.Columns.Add("sor", GetType(Double))
        wfbal3.Columns.Add("fin", GetType(Double))

        ' The first wait window is closed before the early return below, so a False result leaves
        ' no window open. With True, the window opened next stays open until EdiBal3 closes it.
        OutilsEcran.FermerFenetreAttente(m_attente)

        ' With no entries at all, the result is False and wfbal1, wfbal2 and wfbal3 exist but are
        ' empty.
        If wftot.Rows.Count = 0 Then Return False

        '--------initialisation table de comptes pour edition balance
        m_attente = OutilsEcran.OuvrirFenetreAttente("", "Lib00156")

        ' Every account of the chart starts at montant 0; montant is overwritten only for accounts
        ' whose entries set clotb.
        sdacpt = New OleDbDataAdapter("select * from agfplc order by code", Params.iUtilisateur.Base)
        wfcpt = New DataTable
        sdacpt.Fill(wfcpt)
        For Each row In wfcpt.Rows
            row("montant") = 0
        Next
        clotb = False
        compte = ""

        fin = False
        ' Sorting by account then date keeps each account's rows contiguous, which the
        ' end-of-account test below depends on.
        wftot.DefaultView.Sort = "cpt,dat"
        r1 = wftot.DefaultView.ToTable()

        For i = 0 To r1.Rows.Count - 1
            ecr = r1.Rows(i)

            ' Entries of year ex feed the balances, earlier years feed only s, and later years are
            ' ignored.
            If CDate(ecr("dat")).Year = ex Then

                ' ctp 9 rows skip the treasury totals and are copied to wfprep for EdiBal2.
                If ecr("ctp") <> "9" Then

                    'regroupement par comptes de trésorerie ordinaire
                    montant = Arrondi(ecr("mte") * IIf(InStr("679", Left(ecr("rub"), 1)) > 0, 100 - ecr("pct"), ecr("pct")) / 100, 2)
                    If ecr("ctp") <> "5" Then
                        q1 = q1 + montant
                        q2 = q2 + ecr("mte") - montant
                    Else
                        q3 = q3 + montant
                        q4 = q4 + ecr("mte") - montant
                    End If

                    'regroupement par comptes de trésorerie spécifiques
                    m = Val(ecr("ctp"))
                    d(m) = d(m) + IIf(ecr("typ") = "D", ecr("mte"), 0)
                    r(m) = r(m) + IIf(ecr("typ") <> "D", ecr("mte"), 0)
                    ' clotb marks that the current account has a pending montant to store at its
                    ' last row.
                    clotb = True

                Else

                    'cumul pour préparer déclaration fiscale spéciale bénéfice non professionnels
                    '---------------------------------------------------------------------------
                    If InStr("679", Left(ecr("rub"), 1)) = 0 Then
                        Dim rowprep As DataRow
                        rowprep = wfprep.NewRow
                        rowprep("rub") = ecr("rub")
                        rowprep("cpt") = ecr("cpt")
                        rowprep("pct") = ecr("pct")
                        rowprep("typ") = ecr("typ")
                        rowprep("mte") = ecr("mte")
                        wfprep.Rows.Add(rowprep)
                    End If
                    '----------------------------------------------------------------------------

                End If

                ' rub is compared as text, so "100" counts as below "32" while "4" does not.
                If ecr("typ") = "D" And (ecr("ctp") = "5" Or (ecr("ctp") = "9" And (ecr("rub") < "32" Or ecr("rub") = "43"))) Then
                    fdnp(0) = Arrondi(fdnp(0) + ecr("mte") * ecr("pct") / 100, 2)
                End If
                If ecr("typ") = "D" And ecr("ctp") = "5" Then
                    fdnp(1) = Arrondi(fdnp(1) + ecr("mte") * ecr("pct") / 100, 2)
                End If
                If ecr("typ") = "D" And ecr("ctp") = "9" And ecr("rub") = "23" Then
                    fdnp(2) = Arrondi(fdnp(2) + ecr("mte") * ecr("pct") / 100, 2)
                End If
                If ecr("typ") = "D" And ecr("ctp") = "9" And ecr("rub") < "32" And ecr("RUB") <> "23" Then
                    fdnp(3) = Arrondi(fdnp(3) + ecr("mte") * ecr("pct") / 100, 2)
                End If
                If ecr("typ") = "D" And ecr("ctp") = "9" And ecr("rub") = "43" Then
                    fdnp(4) = Arrondi(fdnp(4) + ecr("mte") * ecr("pct") / 100, 2)
                End If
                'si Cloture Comptes de tresorerie année antérieurs (zone ante)
            ElseIf CDate(ecr("dat")).Year < ex And ecr("ctp") <> "9" Then
                '----------------------------------------------------------------
                m = Val(ecr("ctp"))
                s(m) = Arrondi(s(m) + ecr("mte") * IIf(ecr("typ") = "D", -1, 1), 2)
            End If

            'au changement de compte, on met à jour le solde dans le compte de la table récup
            compte = ecr("cpt")
            If clotb Then
                fin = False
                ' The last row, or a row whose next row has a different cpt, closes the account;
                ' this relies on the sort by cpt.
                If i >= r1.Rows.Count - 1 Then fin = True Else If ecr("cpt") <> r1.Rows(i + 1)("cpt") Then fin = True
                If fin Then

                    'nouvelles balances
                    With wfcpt.Select("code = '" & ecr("cpt") & "'")(0)
                        .Item("montant") = q1 + q3
                    End With
                    q1 = 0
                    q3 = 0

                    clotb = False

                End If
            End If
        Next i

        'remplissage table de récupération balance 3bis
        '----------------------------------------------
        For Each rcpt As DataRow In wfcpt.Rows
            ' Accounts with a nonzero total are copied, and so is every patrim account, even at
            ' zero.
            If rcpt("montant") <> 0 Or rcpt("patrim") Then
                row = wfbal1.NewRow
                row("code") = Left(rcpt("code"), 4)
                row("libelle") = rcpt("libelle")
                ' Non-patrim accounts keep the first four code characters as ref; patrim ones get
                ' "1" followed by characters 2 to 4, e.g. code "4123..." gives "1123". EdiBal2's
                ' tests on refs starting with 6, 7 or 8 therefore only meet non-patrim accounts.
                row("ref") = IIf(rcpt("patrim") = False, Left(rcpt("code"), 4), "1" & Mid(rcpt("code"), 2, 3))
                row("typ") = rcpt("typ")
                row("rub") = rcpt("typ") & rcpt("rub")
                row("montant") = rcpt("montant")
                row("patrim") = rcpt("patrim")
                wfbal1.Rows.Add(row)
            End If
        Next

        Dim wta As DataTable = Nothing
        ' Each treasury code with movement yields two rows, refs "50m0" and "50m1" (m = 3 gives
        ' "5030" and "5031"). The "Entr" row carries the r total under rub DEP60 and the "Sort"
        ' row carries the d total under rub REC70.
        For m = 0 To 8
            If r(m) <> 0 Or d(m) <> 0 Then
                Dim libCompte As String = OutilsCompta.LireLibelleCompteTresorerie(m, wta)
                row = wfbal1.NewRow
                row("code") = "Entr"
                row("libelle") = libCompte
                row("ref") = "50" & m & "0"
                row("typ") = ""
                row("rub") = "DEP60"
                row("montant") = r(m)
                row("patrim") = False
                wfbal1.Rows.Add(row)

                row = wfbal1.NewRow
                row("code") = "Sort"
                row("libelle") = libCompte
                row("ref") = "50" & m & "1"
                row("typ") = ""
                row("rub") = "REC70"
                row("montant") = d(m)
                row("patrim") = False
                wfbal1.Rows.Add(row)
            End If
        Next
        ' q2 and q4 hold the year's complementary shares for ctp other than 5 and for ctp 5. Each
        ' nonzero one adds a summary row with ref 1000 or 1001.
        If q2 <> 0 Then
            row = wfbal1.NewRow
            row("code") = "----"
            row("libelle") = Ressources.LireChaine("Lib00157", False)
            row("ref") = "1000"
            row("typ") = ""
            row("rub") = "DEP60"
            row("montant") = q2
            row("patrim") = False
            wfbal1.Rows.Add(row)
        End If
        If q4 <> 0 Then
            row = wfbal1.NewRow
            row("code") = "----"
            row("libelle") = Ressources.LireChaine("Lib00158", False)
            row("ref") = "1001"
            row("typ") = ""
            row("rub") = "DEP60"
            row("montant") = q4
            row("patrim") = False
            wfbal1.Rows.Add(row)
        End If

        'fin de traitement de balance1
        Return True

    End Function

    ''' <summary>
    ''' Edition de la balance des comptes résultat de l'exercice en cours
    ''' </summary>

    Public Sub EdiBal2()

        'cumuls pour 6 et 7
        '-------------------
        Dim dep, rec, patch_dep, patch_rec As Double
        Dim totdep, totrec As Double
        ' Needs wfbal1 from EdiBal1. Refs starting with 6 or 7 sum into dep and rec; refs starting
        ' with 8 are split by a rub prefix of DEP or REC. Treasury and summary rows, whose refs
        ' start with 5 or 1, are not counted.
        For Each row As DataRow In wfbal1.Rows
            If Left(row("ref"), 1) = "6" Then dep = dep + row("montant")
            If Left(row("ref"), 1) = "7" Then rec = rec + row("montant")
            If Left(row("ref"), 1) = "8" And Left(row("rub"), 3) = "DEP" Then patch_dep = patch_dep + row("montant")
            If Left(row("ref"), 1) = "8" And Left(row("rub"), 3) = "REC" Then patch_rec = patch_rec + row("montant")
        Next
        ' Each nonzero total becomes a header row with a fixed ref (6000, 6001, 7000, 7001), typ
        ' DEP or REC and an empty rub, which the final loop turns into just DEP or REC.
        If dep <> 0 Then
            Dim row As DataRow
            row = wfbal2.NewRow
            row("code") = ""
            row("libelle") = Ressources.LireChaine("Lib00159", False)
            row("ref") = "6000"
            row("typ") = "DEP"
            row("rub") = ""
            row("montant") = dep
            row("patrim") = False
            wfbal2.Rows.Add(row)
        End If
        If patch_dep <> 0 Then
            Dim row As DataRow
            row = wfbal2.NewRow
            row("code") = ""
            row("libelle") = Ressources.LireChaine("Lib00160", False)
            row("ref") = "6001"
            row("typ") = "DEP"
            row("rub") = ""
            row("montant") = patch_dep
            row("patrim") = False
            wfbal2.Rows.Add(row)
        End If
        If rec <> 0 Then
            Dim row As DataRow
            row = wfbal2.NewRow
            row("code") = ""
            row("libelle") = Ressources.LireChaine("Lib00161", False)
            row("ref") = "7000"
            row("typ") = "REC"
            row("rub") = ""
            row("montant") = rec
            row("patrim") = False
            wfbal2.Rows.Add(row)
        End If
        If patch_rec <> 0 Then
            Dim row As DataRow
            row = wfbal2.NewRow
            row("code") = ""
            row("libelle") = Ressources.LireChaine("Lib00162", False)
            row("ref") = "7001"
            row("typ") = "REC"
            row("rub") = ""
            row("montant") = patch_rec
            row("patrim") = False
            wfbal2.Rows.Add(row)
        End If


        '--------initialisation table de comptes pour edition balance 2
        '------------------------------------------------------------------
        Dim sdacpt As OleDbDataAdapter = New OleDbDataAdapter("select * from agfplc order by code", Params.iUtilisateur.Base)
        ' A fresh copy of the chart is read so these totals start from zero and stay separate from
        ' EdiBal1's.
        Dim wfcpt As DataTable = New DataTable
        sdacpt.Fill(wfcpt)
        For Each row As DataRow In wfcpt.Rows
            row("montant") = 0
        Next

        '--------calcul montants par compte
        '-----------------------------------
        Dim wfprepcr As DataTable
        ' wfprep comes from EdiBal1 and holds only ctp 9 rows of the processed year; sorting by
        ' cpt groups them for the end-of-account test.
        wfprep.DefaultView.Sort = "cpt"
        wfprepcr = wfprep.DefaultView.ToTable()

        Dim r As DataRow
        Dim montant As Double = 0
        Dim m As Integer
        Dim fin As Boolean

        For i As Integer = 0 To wfprepcr.Rows.Count - 1
            r = wfprepcr.Rows(i)
            m = InStr("679", Left(r("rub"), 1))

            ' Since wfprep only receives rows whose rub does not start with 6, 7 or 9, each row
            ' adds mte*pct/100 here: mte 80 with pct 25 adds 20. The running value goes through
            ' Arrondi with 2 at each step.
            montant = Arrondi(montant +
                              r("mte") * IIf(InStr("679", Left(r("rub"), 1)) > 0,
                                             100 - r("pct"), r("pct")) / 100,
                              2)

            fin = False
            ' As in EdiBal1, the last row or a change of cpt ends the group. The total is written
            ' to that account, which must exist in agfplc, and montant restarts at 0.
            If i >= wfprepcr.Rows.Count - 1 Then fin = True Else If r("cpt") <> wfprepcr.Rows(i + 1)("cpt") Then fin = True

            If fin Then
                wfcpt.Select("code = '" & r("cpt") & "'")(0)("montant") = montant
                montant = 0
            End If
        Next

        '--------------------------------------
        'remplissage table de récupération
        '--------------------------------------
        For Each row As DataRow In wfcpt.Rows
            ' Only accounts with a nonzero total from wfprep are copied; ref stays empty until the
            ' next loop.
            If row("montant") <> 0 Then
                Dim nouv As DataRow
                nouv = wfbal2.NewRow
                nouv("code") = Left(row("code"), 4)
                nouv("libelle") = row("libelle")
                nouv("ref") = ""
                nouv("typ") = row("typ")
                nouv("rub") = row("rub")
                nouv("montant") = row("montant")
                nouv("patrim") = row("patrim")
                wfbal2.Rows.Add(nouv)
            End If
        Next

        ' This loop also covers the header rows added above. Their rub becomes DEP or REC, 3
        ' characters, so their ref is kept. Account rows get rub = typ & rub, longer than 3 when
        ' rub is set, and ref 6 (typ DEP) or 7 (otherwise) plus the last three code characters:
        ' typ DEP and code "4123" give "6123".
        For Each r In wfbal2.Rows
            r("rub") = r("typ") & r("rub")
            If Len(r("rub")) > 3 Then
                r("ref") = IIf(r("typ") = "DEP", "6", "7") & Right(r("code"), 3)
            End If
            ' totdep and totrec add up both the header rows and the account rows, selected by rub
            ' prefix.
            If Left(r("rub"), 3) = "DEP" Then totdep = totdep + r("montant")
            If Left(r("rub"), 3) = "REC" Then totrec = totrec + r("montant")
        Next

        ' A zero difference takes the first label. Example: totrec 1500 and totdep 1200 give
        ' mon_bd 300.
        lib_bd = IIf(totrec - totdep >= 0, Ressources.LireChaine("Lib00163", False), Ressources.LireChaine("Lib00164", False))
        mon_bd = totrec - totdep

    End Sub

    ''' <summary>
    ''' Edition de la balance de trésorerie
    ''' </summary>
    Public Sub EdiBal3()

        ' ante records whether any earlier-year treasury sum left by EdiBal1 is nonzero.
        ante = s(0) <> 0 Or s(1) <> 0 Or s(2) <> 0 Or s(3) <> 0 Or s(4) <> 0 Or s(5) <> 0 Or s(6) <> 0 Or s(7) <> 0 Or s(8) <> 0

        ' Rows with cle MOD and a code below "9" as text. Val turns each code into an index of s,
        ' r and d, so it must be 0 to 8.
        Dim ds As DataTable = OutilsBD.LireTable("select * from agfsys where cle = 'MOD' and code < '9' order by code", Params.iUtilisateur.Base, Nothing)

        Dim i As Integer = 0
        Dim row As DataRow

        For Each rw As DataRow In ds.Rows
            i = Val(rw("code"))
            'ajout des soldes initiaux si différents de zéro
            If rw("montant") <> 0 Or s(i) <> 0 Or r(i) <> 0 Or d(i) <> 0 Then
                row = wfbal3.NewRow
                row("lib") = rw("libelle")
                ' monnaie 1 amounts go through Francs2Euros first. deb is the opening plus
                ' earlier-year movements, and fin adds r and subtracts d: ant 1000, s -200, r 500,
                ' d 300 give deb 800 and fin 1000.
                row("ant") = IIf(rw("monnaie") = 1, Francs2Euros(rw("montant")), rw("montant"))
                row("deb") = row("ant") + s(i)
                row("ent") = r(i)
                row("sor") = d(i)
                row("fin") = row("ant") + s(i) + r(i) - d(i)
                wfbal3.Rows.Add(row)
            End If
        Next

        ' Closes the window EdiBal1 left open after returning True.
        If Not IsNothing(m_attente) Then OutilsEcran.FermerFenetreAttente(m_attente)

    End Sub

    ''' <summary>
    ''' Edition du bac
    ''' </summary>
    ''' <returns></returns>
    Public Function EdiBac(ByVal wdeb As Date, ByVal wfin As Date, ByVal avecBrouillard As Boolean) As Boolean

        Dim row As DataRow
        Dim re() As DataRow

        '--------------------------------------------------------------------------
        'déclaration table mvt1 pour calcul balance avant début exercice (arrêtés)
        '--------------------------------------------------------------------------
        mvt1 = New DataTable
        ' mvt1 and mvt2 share a schema so mvt2 can later be merged into mvt1. mte is signed with D
        ' negative, deb (before range) or mvt (in range) holds the pct share, and pri holds the
        ' rest.
        mvt1.Columns.Add("cpt", GetType(String))
        mvt1.Columns.Add("dat", GetType(Date))
        mvt1.Columns.Add("typ", GetType(String))
        mvt1.Columns.Add("rub", GetType(String))
        mvt1.Columns.Add("mte", GetType(Double))
        mvt1.Columns.Add("pct", GetType(Integer))
        mvt1.Columns.Add("tie", GetType(String))
        mvt1.Columns.Add("mon", GetType(Integer))
        mvt1.Columns.Add("ini", GetType(Double))
        mvt1.Columns.Add("deb", GetType(Double))
        mvt1.Columns.Add("mvt", GetType(Double))
        mvt1.Columns.Add("pri", GetType(Double))

        '----------------------------------------------------------------------------
        'déclaration table mvt2 pour calcul balance de la période d'édition (bac)
        '----------------------------------------------------------------------------
        mvt2 = New DataTable
        mvt2.Columns.Add("cpt", GetType(String))
        mvt2.Columns.Add("dat", GetType(Date))
        mvt2.Columns.Add("typ", GetType(String))
        mvt2.Columns.Add("rub", GetType(String))
        mvt2.Columns.Add("mte", GetType(Double))
        mvt2.Columns.Add("pct", GetType(Integer))
        mvt2.Columns.Add("tie", GetType(String))
        mvt2.Columns.Add("mon", GetType(Integer))
        mvt2.Columns.Add("ini", GetType(Double))
        mvt2.Columns.Add("deb", GetType(Double))
        mvt2.Columns.Add("mvt", GetType(Double))
        mvt2.Columns.Add("pri", GetType(Double))

        ctp1 = New DataTable
        ' ctp1 and ctp2 keep mte unsigned and carry the signed full amount, with no pct share, in
        ' deb (before range) or mvt (in range).
        ctp1.Columns.Add("ctp", GetType(String))
        ctp1.Columns.Add("cpt", GetType(String))
        ctp1.Columns.Add("dat", GetType(Date))
        ctp1.Columns.Add("typ", GetType(String))
        ctp1.Columns.Add("mte", GetType(Double))
        ctp1.Columns.Add("tie", GetType(String))
        ctp1.Columns.Add("mon", GetType(Integer))
        ctp1.Columns.Add("ini", GetType(Double))
        ctp1.Columns.Add("deb", GetType(Double))
        ctp1.Columns.Add("mvt", GetType(Double))

        ctp2 = New DataTable
        ctp2.Columns.Add("ctp", GetType(String))
        ctp2.Columns.Add("cpt", GetType(String))
        ctp2.Columns.Add("dat", GetType(Date))
        ctp2.Columns.Add("typ", GetType(String))
        ctp2.Columns.Add("mte", GetType(Double))
        ctp2.Columns.Add("tie", GetType(String))
        ctp2.Columns.Add("mon", GetType(Integer))
        ctp2.Columns.Add("ini", GetType(Double))
        ctp2.Columns.Add("deb", GetType(Double))
        ctp2.Columns.Add("mvt", GetType(Double))

        '------------------------------------------------------------------------------
        'alimentation de mvt1 et mvt2 par traitement des écritures non archivées
        '------------------------------------------------------------------------------
        m_attente = OutilsEcran.OuvrirFenetreAttente("", "Msg000019")

        ' Draft entries are split by date: before wdeb into mvt1/ctp1, between wdeb and wfin
        ' inclusive into mvt2/ctp2; later ones are dropped.
        If avecBrouillard Then

            Dim sdabro As OleDbDataAdapter = New OleDbDataAdapter("select * from agfbro where (tie is null or tie = '')",
                Params.iUtilisateur.Base)
            Dim wfbro As DataTable = New DataTable
            sdabro.Fill(wfbro)
            For Each r As DataRow In wfbro.Rows
                If r("dat") < wdeb Then
                    row = mvt1.NewRow
                    row("cpt") = r("cpt")
                    row("dat") = r("dat")
                    row("typ") = r("typ")
                    row("rub") = r("rub")
                    ' The sign is applied before Francs2Euros, so mon 1 amounts are converted
                    ' already signed.
                    row("mte") = r("mte") * IIf(r("typ") = "D", -1, 1)
                    If r("mon") = 1 Then row("mte") = Francs2Euros(row("mte"))
                    row("pct") = r("pct")
                    row("tie") = r("tie")
                    row("mon") = r("mon")

                    '------- montants des soldes au début de l'exercice (ini)
                    row("ini") = 0

                    '------- montants des débits au début de l'exercice (deb)
                    row("deb") = Arrondi(row("mte") * IIf(InStr("679", Left(r("rub"), 1)) > 0, 100 - r("pct"), r("pct")) / 100, 2)

                    row("mvt") = 0
                    row("pri") = row("mte") - row("deb")
                    mvt1.Rows.Add(row)

                    row = ctp1.NewRow
                    row("ctp") = r("ctp")
                    row("cpt") = r("cpt")
                    row("dat") = r("dat")
                    row("typ") = r("typ")
                    row("mte") = r("mte")
                    If r("mon") = 1 Then row("mte") = Francs2Euros(row("mte"))
                    row("tie") = r("tie")
                    row("mon") = r("mon")
                    row("ini") = 0
                    row("deb") = row("mte") * IIf(r("typ") = "D", -1, +1)
                    row("mvt") = 0
                    ctp1.Rows.Add(row)

                ElseIf r("dat") >= wdeb And r("dat") <= wfin Then

                    row = mvt2.NewRow
                    row("cpt") = r("cpt")
                    row("dat") = r("dat")
                    row("typ") = r("typ")
                    row("rub") = r("rub")
                    row("mte") = r("mte") * IIf(r("typ") = "D", -1, 1)
                    If r("mon") = 1 Then row("mte") = Francs2Euros(row("mte"))
                    row("pct") = r("pct")
                    row("tie") = r("tie")
                    row("mon") = r("mon")
                    row("ini") = 0
                    row("deb") = 0
                    ' In-range rows put the pct share in mvt and leave deb at 0, so the
                    ' before-range and in-range shares stay in separate columns after merging.
                    row("mvt") = Arrondi(row("mte") * IIf(InStr("679", Left(r("rub"), 1)) > 0, 100 - r("pct"), r("pct")) / 100, 2)
                    row("pri") = row("mte") - row("mvt")
                    mvt2.Rows.Add(row)

                    row = ctp2.NewRow
                    row("ctp") = r("ctp")
                    row("cpt") = r("cpt")
                    row("dat") = r("dat")
                    row("typ") = r("typ")
                    row("mte") = r("mte")
                    If r("mon") = 1 Then row("mte") = Francs2Euros(row("mte"))
                    row("tie") = r("tie")
                    row("mon") = r("mon")
                    row("ini") = 0
                    row("deb") = 0
                    row("mvt") = row("mte") * IIf(r("typ") = "D", -1, 1)
                    ctp2.Rows.Add(row)

                End If

            Next

        End If

        '----------------------------------------------------------------------------------------------------------------------
        '------------------------------------- calcul de la balance avant l'ouverture de l'exercice ---------------------------
        '----------------------------------------------------------------------------------------------------------------------

        '--------------------------------------------------------------
        'alimentation de la table mvt1 par lecture des comptes du plan
        '--------------------------------------------------------------

        Dim dp As DataTable = OutilsBD.LireTable("select * from agfplc where patrim = true order by code", Params.iUtilisateur.Base, Nothing)
        ' Every patrim account gets a zero row dated 1 January of the user's current exercise, so
        ' it shows in wfbac even without entries; typ keeps only its first character here.
        For Each r As DataRow In dp.Rows
            row = mvt1.NewRow
            row("cpt") = r("code")
            row("dat") = New Date(Params.iUtilisateur.ExerciceEC, 1, 1)
            row("typ") = Left(r("typ"), 1)
            row("rub") = r("rub")
            row("mte") = 0
            row("pct") = 0
            row("tie") = ""
            row("mon") = r("monnaie")
            row("ini") = 0
            row("deb") = 0
            row("mvt") = 0
            row("pri") = 0
            mvt1.Rows.Add(row)
        Next
        ' lecture choix tarifaires avec montant n'ayant pas fait l'objet d'édition et d'archivage 
        Dim dc As DataTable = OutilsBD.LireTable("select * from agfsys where cle = 'MOD' and montant <> 0 order by code", Params.iUtilisateur.Base, Nothing)
        ' Each MOD code with a nonzero amount gets a zero row in ctp1, so it appears in the
        ' treasury part even without entries.
        For Each r As DataRow In dc.Rows
            row = ctp1.NewRow
            row("ctp") = r("code")
            row("cpt") = r("code")
            row("dat") = Today
            row("typ") = "D"
            row("mte") = 0
            row("tie") = ""
            row("mon") = r("monnaie")
            row("ini") = 0
            row("deb") = 0
            row("mvt") = 0
            ctp1.Rows.Add(row)
        Next
        'ajout  des écritures archivées
        Dim sda As OleDbDataAdapter = New OleDbDataAdapter("select * from agfecr where (tie is null or tie = '')",
                 Params.iUtilisateur.Base)
        Dim wfecr As DataTable = New DataTable
        sda.Fill(wfecr)
        ' Archived entries follow the same date split and formulas as the draft entries above.
        For Each r As DataRow In wfecr.Rows
            If r("dat") < wdeb Then
                row = mvt1.NewRow
                row("cpt") = r("cpt")
                row("dat") = r("dat")
                row("typ") = r("typ")
                row("rub") = r("rub")
                row("mte") = r("mte") * IIf(r("typ") = "D", -1, +1)
                If r("mon") = 1 Then row("mte") = Francs2Euros(row("mte"))
                row("pct") = r("pct")
                row("tie") = r("tie")
                row("mon") = r("mon")

                '------- montant des débits au début de l'exercice (deb)
                row("deb") = Arrondi(row("mte") * IIf(InStr("679", Left(r("rub"), 1)) > 0, 100 - r("pct"), r("pct")) / 100, 2)
                row("pri") = row("mte") - row("deb")

                '------- montants des soldes au début de l'exercice (ini)
                row("ini") = 0

                '------- montants des débits pendant de l'exercice (mvt)
                row("mvt") = 0

                mvt1.Rows.Add(row)

                row = ctp1.NewRow
                row("ctp") = r("ctp")
                row("cpt") = r("cpt")
                row("dat") = r("dat")
                row("typ") = r("typ")
                row("mte") = r("mte")
                If r("mon") = 1 Then row("mte") = Francs2Euros(row("mte"))
                row("tie") = r("tie")
                row("mon") = r("mon")
                row("deb") = row("mte") * IIf(r("typ") = "D", -1, +1)
                row("ini") = 0
                row("mvt") = 0
                ctp1.Rows.Add(row)

            ElseIf r("dat") >= wdeb And r("dat") <= wfin Then

                '-------------------------------------------------------------------------------------------------
                '---------------alimentation de la table mvt2 par lecture des écritures de la période------------
                '-------------------------------------------------------------------------------------------------
                row = mvt2.NewRow
                row("cpt") = r("cpt")
                row("dat") = r("dat")
                row("typ") = r("typ")
                row("rub") = r("rub")
                row("mte") = r("mte") * IIf(r("typ") = "D", -1, +1)
                If r("mon") = 1 Then row("mte") = Francs2Euros(row("mte"))
                row("pct") = r("pct")
                row("tie") = r("tie")
                row("mon") = r("mon")

                '------- montants des débits et soldes au début de l'exercice (ini , deb)
                row("mvt") = Arrondi(row("mte") * IIf(InStr("679", Left(r("rub"), 1)) > 0, 100 - r("pct"), r("pct")) / 100, 2)
                row("pri") = row("mte") - row("mvt")
                row("ini") = 0
                row("deb") = 0

                mvt2.Rows.Add(row)

                row = ctp2.NewRow
                row("ctp") = r("ctp")
                row("cpt") = r("cpt")
                row("dat") = r("dat")
                row("typ") = r("typ")
                row("mte") = r("mte")
                If r("mon") = 1 Then row("mte") = Francs2Euros(row("mte"))
                row("tie") = r("tie")
                row("mon") = r("mon")
                row("mvt") = row("mte") * IIf(r("typ") = "D", -1, +1)
                row("ini") = 0
                row("deb") = 0
                ctp2.Rows.Add(row)


            End If
        Next

        'calcul cumul antérieurs des bénéfices professionnels pour stockage dans dépenses non professionnelles
        Dim precbp As Double = 0
        ' Must run before the merge below, since mvt1 is then emptied and rebuilt. precbp sums pri
        ' of before-range rows and precdnp sums pri of in-range rows.
        For Each r As DataRow In mvt1.Rows
            precbp = precbp + r("pri")
        Next
        'calcul cumul antérieurs des dépenses non professionnelles sans stockage
        Dim precdnp As Double = 0
        For Each r As DataRow In mvt2.Rows
            precdnp = precdnp + r("pri")
        Next

        '-----------------------------------------------------
        'Traitement des comptes de charges ou pdt d'exploitation
        '-----------------------------------------------------
        Dim idx As Integer
        Dim fincpt As Boolean
        Dim solde As Double
        Dim mvtdeb As Double
        Dim mvtcred As Double
        Dim mvtpri As Double
        Dim dx As DataTable

        dx = New DataTable
        solde = 0
        mvtdeb = 0
        mvtcred = 0
        mvtpri = 0

        ' mvt2 rows are appended to mvt1 and sorted by cpt into dx, then mvt1 is emptied to
        ' receive one totalled row per account.
        mvt1.Merge(mvt2)
        mvt1.DefaultView.Sort = "cpt"
        dx = mvt1.DefaultView.ToTable()
        mvt1.Clear()

        solde = 0
        mvtdeb = 0
        mvtcred = 0
        mvtpri = 0

        For idx = 0 To dx.Rows.Count - 1
            Dim r As DataRow = dx.Rows(idx)
            solde = solde + r("mte")
            mvtdeb = mvtdeb + r("deb")
            mvtcred = mvtcred + r("mvt")
            mvtpri = mvtpri + r("pri")

            'fin de compte ?
            fincpt = False
            ' Group end as in EdiBal1. The output row sums mte, deb, mvt and pri and copies the
            ' other fields from the group's last row.
            If idx >= dx.Rows.Count - 1 Then fincpt = True Else If dx.Rows(idx)("cpt") <> dx.Rows(idx + 1)("cpt") Then fincpt = True
            If fincpt Then

                row = mvt1.NewRow

                row("cpt") = r("cpt")
                row("dat") = r("dat")
                row("typ") = r("typ")
                row("rub") = r("rub")
                row("mte") = solde
                row("pct") = r("pct")
                row("tie") = r("tie")
                row("mon") = r("mon")
                row("deb") = mvtdeb
                row("pri") = mvtpri
                row("ini") = r("ini")
                row("mvt") = mvtcred
                mvt1.Rows.Add(row)
                solde = 0
                mvtdeb = 0
                mvtcred = 0
                mvtpri = 0


            End If
        Next

        '--------------------------------------------------------------------------
        '------------Traitement des comptes de tresorerie---------------------
        '--------------------------------------------------------------------------
        'regroupement par comptes de trésorerie spécifiques
        ctp1.Merge(ctp2)
        ctp1.DefaultView.Sort = "ctp"
        dx = ctp1.DefaultView.ToTable()
        ctp1.Clear()
        solde = 0
        mvtdeb = 0
        mvtcred = 0

        For idx = 0 To dx.Rows.Count - 1
            Dim r As DataRow = dx.Rows(idx)
            solde = solde + r("mte")
            mvtdeb = mvtdeb + r("deb")
            mvtcred = mvtcred + r("mvt")

            'fin de compte ?
            fincpt = False
            If idx >= dx.Rows.Count - 1 Then fincpt = True Else If dx.Rows(idx)("ctp") <> dx.Rows(idx + 1)("ctp") Then fincpt = True
            If fincpt Then

                row = ctp1.NewRow
                row("ctp") = r("ctp")
                row("cpt") = r("cpt")
                row("dat") = r("dat")
                row("typ") = r("typ")
                row("mte") = solde
                row("tie") = r("tie")
                row("mon") = r("mon")
                row("deb") = mvtdeb
                row("ini") = r("ini")
                row("mvt") = mvtcred
                ctp1.Rows.Add(row)
                solde = 0
                mvtdeb = 0
                mvtcred = 0
            End If
        Next

        '------------------------------------------------
        ' remplissage table de récupération balance bac
        '------------------------------------------------
        wfbac = New DataTable
        ' wfbac gets one row per account total; lib and ini are filled from the chart afterwards.
        wfbac.Columns.Add("cpt", GetType(String))
        wfbac.Columns.Add("lib", GetType(String))
        wfbac.Columns.Add("typ", GetType(String))
        wfbac.Columns.Add("ini", GetType(Double))
        wfbac.Columns.Add("deb", GetType(Double))
        wfbac.Columns.Add("mvt", GetType(Double))

        For Each r As DataRow In mvt1.Rows
            row = wfbac.NewRow
            row("cpt") = r("cpt")
            row("lib") = ""
            row("typ") = r("typ")
            row("ini") = r("ini") 'balance initiale
            row("deb") = r("deb") 'cumul des débits
            row("mvt") = r("mvt") 'mvt de la période
            wfbac.Rows.Add(row)
        Next

        '-------------------------------------
        ' prise en compte des dépenses non professionnelles antérieures
        '--------------------------------------
        re = wfbac.Select("cpt = '" & Params.iCompta.DefExploitantRetrait & "'")
        If re.Length > 0 Then
            re(0)("deb") = re(0)("deb") + precbp
            re(0)("mvt") = re(0)("mvt") + precdnp
        End If

        '-------------------------------------
        ' ajout des libellés des comptes
        '--------------------------------------

        Dim dpc As DataTable = OutilsBD.LireTable("select * from agfplc order by code", Params.iUtilisateur.Base, Nothing)
        For Each r As DataRow In wfbac.Rows
            re = dpc.Select("code = '" & r("cpt") & "'")
            If re.Length > 0 Then
                r("lib") = re(0)("libelle")
                ' ini is replaced by the chart's soldini, negated for typ DEP; accounts missing
                ' from the chart get label Lib00165 and ini 0.
                r("ini") = re(0)("soldini") * IIf(re(0)("typ") = "DEP", -1, 1)
            Else
                r("lib") = Ressources.LireChaine("Lib00165", False)
                r("ini") = 0
            End If
        Next

        '-------------------------------------------------------------
        'construction balance de trésorerie dans table récup avec libellés comptes de trésorerie
        '-------------------------------------------------------------
        ctp = New DataTable
        ctp.Columns.Add("ctp", GetType(String))
        ctp.Columns.Add("lib", GetType(String))
        ctp.Columns.Add("ini", GetType(Double))
        ctp.Columns.Add("deb", GetType(Double))
        ctp.Columns.Add("mvt", GetType(Double))
        For Each r As DataRow In ctp1.Rows
            row = ctp.NewRow
            row("ctp") = r("ctp")
            row("lib") = ""
            row("ini") = r("ini")
            row("deb") = r("deb")
            row("mvt") = r("mvt")
            ctp.Rows.Add(row)
        Next

        dc = OutilsBD.LireTable("select * from agfsys where cle = 'MOD' order by code", Params.iUtilisateur.Base, Nothing)
        For Each r As DataRow In ctp.Rows
            ' Each treasury code takes its label and opening amount from its MOD row, passed
            ' through Francs2Euros unless monnaie is "2"; codes without a MOD row get Lib00165 and
            ' 0.
            re = dc.Select("code = '" & r("ctp") & "'")
            If re.Length > 0 Then
                r("lib") = re(0)("libelle")
                r("ini") = re(0)("montant")
                If re(0)("monnaie") <> "2" Then
                    r("ini") = Francs2Euros(r("ini"))
                End If
            Else
                r("lib") = Ressources.LireChaine("Lib00165", False)
                r("ini") = 0
            End If
        Next

        '--------------------------
        'tranfert des comptes de tresorerie ordinaire dansla table récup
        '----------------------------
        For Each r As DataRow In wfbac.Rows
            ' This runs before the treasury rows are appended, so only account rows get typ "1",
            ' replacing the account typ; all three values go through Arrondi with 2.
            r("typ") = "1"
            r("ini") = Arrondi(r("ini"), 2)
            r("deb") = Arrondi(r("deb"), 2)
            r("mvt") = Arrondi(r("mvt"), 2)
        Next


        '--------------------------
        'tranfert des comptes de tresorerie spécifiques dans la table récup
        '----------------------------
        For Each r As DataRow In ctp.Rows
            ' Treasury rows follow the accounts, with typ "2" and the ctp code stored in cpt.
            row = wfbac.NewRow
            row("cpt") = r("ctp")
            row("lib") = r("lib")
            row("typ") = "2"
            row("ini") = Arrondi(r("ini"), 2)
            row("deb") = Arrondi(r("deb"), 2)
            row("mvt") = Arrondi(r("mvt"), 2)
            wfbac.Rows.Add(row)
        Next

        If Not IsNothing(m_attente) Then OutilsEcran.FermerFenetreAttente(m_attente)

        '----------retour si table vide
        '----------------------
        If wfbac.Rows.Count <= 0 Then Return False

        'tout s'est bien passé
        '----------------------
        Return True

    End Function
End Module
