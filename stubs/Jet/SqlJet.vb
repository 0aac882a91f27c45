' Tient lieu du moteur Jet 4.0 pour le dialecte SQL et les types : traduit le SQL Jet du programme
' en SQL SQLite (#dates#, x <> Null, True/False, FORMAT(), ';' final), lie les valeurs, donne aux
' colonnes lues les types .NET que Jet donnerait et traduit les erreurs SQLite en erreurs Jet.
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite
Imports OleDb

''' <summary>
''' Rewrites Jet SQL into SQLite SQL, converts values and column types between Jet's .NET types and
''' SQLite storage, builds Jet-style schema tables, and maps SQLite failures to OleDbException with
''' Jet error numbers. Traduire splits the text with Jetons, rewrites tokens in place, blanks the
''' tokens it absorbs, then joins the list back together. TypesColonnes picks each column's type
''' from its declared type, then from the text of its SELECT item (ElementsSelect, TypeExpression,
''' and DeclColonne, which reads the InfoTable cache held on the connection), then from the values
''' read. Enregistrer sets a shared flag, so it registers the SQLite functions only once.
''' </summary>
Friend Module SqlJet

    Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Friend Const FormatDate As String = "yyyy-MM-dd HH:mm:ss"
    Private s_fonctions As Boolean
    ' Marque (PRAGMA user_version) d'une base dont les index NOCASE suivent la collation ci-dessous.
    Private Const MarqueIndex As Integer = &H4A4555

    ''' <summary>Comparaison de texte de Jet : sans casse, selon l'ordre alphabétique (accents en second
    ''' rang), le même que le tri d'une DataView ; culture fixe pour que les index restent valables.</summary>
    <SqliteFunction(Name:="NOCASE", FuncType:=FunctionType.Collation)>
    Private Class CollationJet
        Inherits SqliteFunction
        Public Overrides Function Compare(ByVal a As String, ByVal b As String) As Integer
            Dim c As Integer = Inv.CompareInfo.Compare(a, b, CompareOptions.IgnoreCase Or CompareOptions.IgnoreKanaType Or CompareOptions.IgnoreWidth)
            If c <> 0 Then Return c
            Return String.CompareOrdinal(a.ToLowerInvariant, b.ToLowerInvariant)
        End Function
    End Class

    ''' <summary>LIKE de Jet (% et _) sans casse, y compris hors ASCII.</summary>
    <SqliteFunction(Name:="like", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Private Class LikeJet
        Inherits SqliteFunction
        Private Shared ReadOnly s_cache As New Dictionary(Of String, Regex)
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If TypeOf args(0) Is DBNull OrElse TypeOf args(1) Is DBNull Then Return DBNull.Value
            Dim motif As String = Convert.ToString(args(0), Inv)
            Dim re As Regex = Nothing
            SyncLock s_cache
                If Not s_cache.TryGetValue(motif, re) Then
                    Dim sb As New StringBuilder("^")
                    For Each ch As Char In motif
                        ' Every character other than % and _ goes through Regex.Escape, so a
                        ' bracketed list such as [a-c] matches only those literal characters here,
                        ' whereas Jet's LIKE treats [ ] as a character set.
                        sb.Append(If(ch = "%"c, ".*", If(ch = "_"c, ".", Regex.Escape(ch))))
                    Next
                    re = New Regex(sb.Append("$").ToString, RegexOptions.IgnoreCase Or RegexOptions.CultureInvariant Or RegexOptions.Singleline)
                    s_cache(motif) = re
                End If
            End SyncLock
            Return If(re.IsMatch(Convert.ToString(args(1), Inv)), 1, 0)
        End Function
    End Class


    ''' <summary>Enregistre (une fois, avant toute ouverture) la collation NOCASE et le LIKE de Jet.</summary>
    Friend Sub Enregistrer()
        If s_fonctions Then Return
        SqliteFunction.RegisterFunction(GetType(CollationJet))
        SqliteFunction.RegisterFunction(GetType(LikeJet))
        s_fonctions = True
    End Sub

    ''' <summary>Une base ouverte la première fois a ses index NOCASE reconstruits selon CollationJet.</summary>
    Friend Sub Preparer(ByVal c As SqliteConnection)
        Using cmd As New SqliteCommand("PRAGMA user_version", c)
            If Convert.ToInt32(cmd.ExecuteScalar()) = MarqueIndex Then Return
            Try
                cmd.CommandText = "REINDEX NOCASE; PRAGMA user_version = " & MarqueIndex
                cmd.ExecuteNonQuery()
            Catch ex As SqliteException
                ' base en lecture seule ou verrouillée : les index restent tels quels
            End Try
        End Using
    End Sub

#Region "Traduction du texte SQL"

    ''' <summary>Découpe en jetons : 'chaîne', [nom], #date#, mot, nombre, espace, ponctuation.</summary>
    Friend Function Jetons(ByVal sql As String) As List(Of String)
        Dim l As New List(Of String)
        Dim i As Integer = 0
        While i < sql.Length
            Dim ch As Char = sql(i)
            Dim j As Integer = i + 1
            If ch = "'"c OrElse ch = """"c Then
                While j < sql.Length
                    If sql(j) = ch Then
                        If j + 1 < sql.Length AndAlso sql(j + 1) = ch Then j += 2 : Continue While
                        j += 1 : Exit While
                    End If
                    j += 1
                End While
            ElseIf ch = "["c Then
                j = sql.IndexOf("]"c, i) + 1
                If j = 0 Then j = sql.Length
            ElseIf ch = "#"c AndAlso sql.IndexOf("#"c, i + 1) > 0 Then
                j = sql.IndexOf("#"c, i + 1) + 1
            ElseIf Char.IsLetter(ch) OrElse ch = "_"c Then
                While j < sql.Length AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse sql(j) = "_"c)
                    j += 1
                End While
            ElseIf Char.IsDigit(ch) Then
                While j < sql.Length AndAlso (Char.IsDigit(sql(j)) OrElse sql(j) = "."c)
                    j += 1
                End While
            ElseIf Char.IsWhiteSpace(ch) Then
                While j < sql.Length AndAlso Char.IsWhiteSpace(sql(j))
                    j += 1
                End While
            ElseIf (ch = "<"c OrElse ch = ">"c OrElse ch = "!"c) AndAlso j < sql.Length AndAlso (sql(j) = "="c OrElse sql(j) = ">"c) Then
                j += 1
            End If
            l.Add(sql.Substring(i, j - i))
            i = j
        End While
        Return l
    End Function

    Private Function EstMot(ByVal t As String, ByVal ParamArray mots() As String) As Boolean
        For Each m As String In mots
            If String.Equals(t, m, StringComparison.OrdinalIgnoreCase) Then Return True
        Next
        Return False
    End Function

    ''' <summary>Indice du jeton non blanc suivant (ou précédent), -1 sinon.</summary>
    Private Function Voisin(ByVal t As List(Of String), ByVal i As Integer, ByVal pas As Integer) As Integer
        i += pas
        While i >= 0 AndAlso i < t.Count AndAlso Char.IsWhiteSpace(t(i)(0))
            i += pas
        End While
        Return If(i >= 0 AndAlso i < t.Count, i, -1)
    End Function

    ''' <summary>Texte SQL Jet vers texte SQLite ; le contenu des chaînes n'est pas touché.</summary>
    Friend Function Traduire(ByVal sql As String) As String
        Dim t As List(Of String) = Jetons(sql.TrimEnd(" "c, ";"c, ControlChars.Cr, ControlChars.Lf, ControlChars.Tab))
        Dim condition As Boolean = False ' dans un WHERE / ON / HAVING
        Dim pile As New Stack(Of Boolean)
        For i As Integer = 0 To t.Count - 1
            Dim s As String = t(i)
            If s.Length = 0 Then Continue For
            If s = "(" Then
                pile.Push(condition)
            ElseIf s = ")" AndAlso pile.Count > 0 Then
                condition = pile.Pop()
            ElseIf s(0) = "#"c Then
                t(i) = "'" & DateJet(s.Trim("#"c)).ToString(FormatDate, Inv) & "'"
            ElseIf s(0) = """"c Then
                t(i) = "'" & s.Substring(1, s.Length - 2).Replace("""""", """").Replace("'", "''") & "'"
            ElseIf EstMot(s, "WHERE", "ON", "HAVING") Then
                condition = True
            ElseIf EstMot(s, "SET", "SELECT", "ORDER", "GROUP", "VALUES") Then
                condition = False
            ElseIf EstMot(s, "NULL") AndAlso condition Then
                ' Jet lit "x = Null" comme "x Is Null" et "x <> Null" comme "x Is Not Null"
                Dim p As Integer = Voisin(t, i, -1)
                If p >= 0 AndAlso (t(p) = "=" OrElse t(p) = "<>") Then
                    t(i) = If(t(p) = "=", "IS NULL", "IS NOT NULL") : t(p) = ""
                End If
            ElseIf EstMot(s, "TRUE", "FALSE") Then
                ' Jet écrit Vrai = -1 et un Oui/Non n'est jamais Null : "x = True" devient
                ' "ifnull(x,0) <> 0", "x = False" devient "ifnull(x,0) = 0"
                Dim p As Integer = Voisin(t, i, -1)
                Dim vrai As Boolean = EstMot(s, "TRUE")
                Dim c As Integer = If(p > 0, Voisin(t, p, -1), -1)
                If condition AndAlso c >= 0 AndAlso (t(p) = "=" OrElse t(p) = "<>") AndAlso (Char.IsLetter(t(c)(0)) OrElse t(c)(0) = "["c) Then
                    If (t(p) = "=") = vrai Then t(p) = "<>" Else t(p) = "="
                    t(i) = "0"
                    Dim d As Integer = c
                    If c >= 2 AndAlso t(c - 1) = "." Then d = c - 2
                    t(d) = "ifnull(" & t(d) : t(c) = t(c) & ",0)"
                Else
                    ' A lone TRUE becomes 1 here, and ValeurSql also stores Boolean True as 1,
                    ' whereas Jet evaluates True to -1; arithmetic on it, or a comparison with -1,
                    ' gives other results than under Jet.
                    t(i) = If(vrai, "1", "0")
                End If
            ElseIf EstMot(s, "FORMAT") Then
                ' FORMAT(col, 'fmt') : heure -> strftime ; date seule -> la date elle-même (Jet la
                ' remet en date quand on l'affecte à une colonne Date)
                Dim a As Integer = Voisin(t, i, 1), c As Integer = -1, f As Integer = -1, fin As Integer = -1
                If a > 0 AndAlso t(a) = "(" Then c = Voisin(t, a, 1)
                If c > 0 Then f = Voisin(t, c, 1)
                If f > 0 AndAlso t(f) = "," Then f = Voisin(t, f, 1) Else f = -1
                If f > 0 AndAlso t(f)(0) = "'"c Then fin = Voisin(t, f, 1)
                If fin > 0 AndAlso t(fin) = ")" Then
                    t(i) = "strftime(" & FormatStrftime(t(f).Trim("'"c)) & "," & t(c) & ")"
                    For k As Integer = i + 1 To fin
                        t(k) = ""
                    Next
                End If
            End If
        Next
        Return String.Concat(t)
    End Function

    Private Function FormatStrftime(ByVal f As String) As String
        ' A pattern with d, M and y but no hour, minute or second code returns the full date text
        ' yyyy-mm-dd 00:00:00 here, whatever order or separators it asks for, whereas Jet's Format
        ' returns text laid out as the pattern says.
        If f.IndexOfAny({"h"c, "H"c, "n"c, "s"c}) < 0 AndAlso f.Contains("d") AndAlso f.Contains("M") AndAlso f.Contains("y") Then Return "'%Y-%m-%d 00:00:00'"
        ' Only these exact case forms are converted: mm always becomes minutes and MM months.
        ' Jet's Format reads its codes without regard to case and takes mm as month unless it
        ' follows an hour code. Any other letters, such as yy, are left in the strftime text as
        ' written.
        Dim r As String = Regex.Replace(f, "yyyy|dd|hh|HH|nn|mm|MM|ss", Function(m As Match)
                                                                         Select Case m.Value
                                                                             Case "yyyy" : Return "%Y"
                                                                             Case "dd" : Return "%d"
                                                                             Case "MM" : Return "%m"
                                                                             Case "ss" : Return "%S"
                                                                             Case "nn", "mm" : Return "%M"
                                                                             Case Else : Return "%H"
                                                                         End Select
                                                                     End Function)
        Return "'" & r & "'"
    End Function

    ''' <summary>Littéral #...# : mois/jour/année (ou année-mois-jour), séparateur quelconque, heure facultative.</summary>
    Friend Function DateJet(ByVal s As String) As Date
        Dim m As Match = Regex.Match(s.Trim, "^(\d{1,4})[/.\-](\d{1,2})[/.\-](\d{1,4})(?:\s+(\d{1,2}):(\d{1,2})(?::(\d{1,2}))?\s*([AaPp][Mm])?)?$")
        If Not m.Success Then Throw New OleDbException("3075", "Syntax error in date in query expression '#" & s & "#'.")
        Dim a As Integer = CInt(m.Groups(1).Value), b As Integer = CInt(m.Groups(2).Value), c As Integer = CInt(m.Groups(3).Value)
        Dim an, mois, jour As Integer
        If m.Groups(1).Value.Length > 2 Then
            an = a : mois = b : jour = c
        Else
            an = c : mois = a : jour = b
            If mois > 12 AndAlso jour <= 12 Then mois = b : jour = a
            If m.Groups(3).Value.Length <= 2 Then an += If(an < 30, 2000, 1900)
        End If
        Dim h As Integer = If(m.Groups(4).Success, CInt(m.Groups(4).Value), 0)
        If m.Groups(7).Success Then
            h = h Mod 12
            If m.Groups(7).Value.ToUpperInvariant = "PM" Then h += 12
        End If
        Return New Date(an, mois, jour, h, If(m.Groups(5).Success, CInt(m.Groups(5).Value), 0), If(m.Groups(6).Success, CInt(m.Groups(6).Value), 0))
    End Function

#End Region

#Region "Valeurs et types"

    ''' <summary>Valeur d'un paramètre telle que SQLite la range (dates en texte, Oui/Non en 1/0).</summary>
    Friend Function ValeurSql(ByVal v As Object) As Object
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
        If TypeOf v Is Date Then Return CDate(v).ToString(FormatDate, Inv)
        If TypeOf v Is Boolean Then Return If(CBool(v), 1, 0)
        ' Decimal parameters are sent as Double here, so digits beyond Double precision can
        ' change, whereas Jet's Currency type keeps values exact to four decimal places.
        If TypeOf v Is Decimal OrElse TypeOf v Is Single Then Return Convert.ToDouble(v)
        If TypeOf v Is Char Then Return v.ToString
        If TypeOf v Is [Enum] Then Return Convert.ToInt32(v)
        Return v
    End Function

    Friend Function LireBrut(ByVal r As SqliteDataReader, ByVal i As Integer) As Object
        Try
            Return r.GetValue(i)
        Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
            Try
                Return r.GetString(i)
            Catch ex2 As Exception
                Return DBNull.Value
            End Try
        End Try
    End Function

    ''' <summary>Type .NET que Jet donne à un type déclaré (conventions de data_conventions.md).</summary>
    Friend Function TypeJet(ByVal decl As String) As Type
        Dim d As String = If(decl, "").ToUpperInvariant
        If d.Contains("MEMO") OrElse d.Contains("TEXT") OrElse d.Contains("CHAR") OrElse d.Contains("CLOB") Then Return GetType(String)
        ' LONG is tested before BINARY, so a LONGBINARY declaration gives Integer here, whereas
        ' Jet returns Byte() for that OLE Object type.
        If d.Contains("COUNTER") OrElse d.Contains("LONG") OrElse d.Contains("INT") AndAlso Not d.Contains("SMALL") AndAlso Not d.Contains("TINY") Then Return GetType(Integer)
        If d.Contains("SHORT") OrElse d.Contains("SMALLINT") Then Return GetType(Short)
        If d.Contains("BYTE") OrElse d.Contains("TINY") Then Return GetType(Byte)
        ' REAL gives Double here, whereas in Jet DDL REAL is a single-precision type read as
        ' Single.
        If d.Contains("DOUB") OrElse d.Contains("FLOA") OrElse d.Contains("REAL") Then Return GetType(Double)
        If d.Contains("SINGLE") Then Return GetType(Single)
        If d.Contains("CURRENCY") OrElse d.Contains("MONEY") OrElse d.Contains("DECIMAL") OrElse d.Contains("NUMERIC") Then Return GetType(Decimal)
        If d.Contains("DATE") OrElse d.Contains("TIME") Then Return GetType(Date)
        If d.Contains("YESNO") OrElse d.Contains("BIT") OrElse d.Contains("BOOL") OrElse d.Contains("LOGICAL") Then Return GetType(Boolean)
        If d.Contains("BLOB") OrElse d.Contains("BINARY") OrElse d.Contains("OLE") Then Return GetType(Byte())
        Return GetType(String)
    End Function

    Friend Function NomTypeJet(ByVal t As Type) As String
        Select Case Type.GetTypeCode(t)
            Case TypeCode.Int32 : Return "DBTYPE_I4"
            Case TypeCode.Int16 : Return "DBTYPE_I2"
            Case TypeCode.Byte : Return "DBTYPE_UI1"
            Case TypeCode.Double : Return "DBTYPE_R8"
            Case TypeCode.Single : Return "DBTYPE_R4"
            Case TypeCode.Decimal : Return "DBTYPE_CY"
            Case TypeCode.DateTime : Return "DBTYPE_DATE"
            Case TypeCode.Boolean : Return "DBTYPE_BOOL"
            Case TypeCode.String : Return "DBTYPE_WVARCHAR"
            Case Else : Return "DBTYPE_BINARY"
        End Select
    End Function

    Friend Function Convertir(ByVal v As Object, ByVal t As Type) As Object
        If TypeOf v Is DBNull OrElse v Is Nothing Then Return DBNull.Value
        If v.GetType Is t Then Return v
        Try
            If t Is GetType(String) Then
                If TypeOf v Is Date Then Return CDate(v).ToString(FormatDate, Inv)
                Return Convert.ToString(v, Inv)
            ElseIf t Is GetType(Boolean) Then
                If TypeOf v Is String Then
                    Dim s As String = CStr(v).Trim
                    Return s <> "" AndAlso s <> "0" AndAlso Not s.Equals("False", StringComparison.OrdinalIgnoreCase)
                End If
                Return Convert.ToDouble(v) <> 0
            ElseIf t Is GetType(Date) Then
                If TypeOf v Is String Then
                    Dim d As Date
                    If Date.TryParseExact(CStr(v), {FormatDate, "yyyy-MM-dd", "yyyy-MM-dd HH:mm", "yyyy-MM-ddTHH:mm:ss", "yyyy-MM-dd HH:mm:ss.FFFFFFF"}, Inv, DateTimeStyles.None, d) Then Return d
                    If Date.TryParse(CStr(v), CultureInfo.CurrentCulture, DateTimeStyles.None, d) Then Return d
                    Return DBNull.Value
                End If
                Return Date.FromOADate(Convert.ToDouble(v))
            ElseIf t Is GetType(Byte()) Then
                Return If(TypeOf v Is Byte(), v, Encoding.UTF8.GetBytes(Convert.ToString(v, Inv)))
            ElseIf TypeOf v Is String AndAlso CStr(v).Trim = "" Then
                Return DBNull.Value
            End If
            Return Convert.ChangeType(v, t, Inv)
        Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
            Return DBNull.Value
        End Try
    End Function

    ''' <summary>Éléments de la liste d'un SELECT (au premier niveau), ou liste vide.</summary>
    Friend Function ElementsSelect(ByVal sql As String) As List(Of String)
        Dim res As New List(Of String)
        Dim t As List(Of String) = Jetons(sql)
        Dim i As Integer = 0
        While i < t.Count AndAlso (Char.IsWhiteSpace(t(i)(0)) OrElse t(i) = "(")
            i += 1
        End While
        If i >= t.Count OrElse Not EstMot(t(i), "SELECT") Then Return res
        i += 1
        Dim niveau As Integer = 0
        Dim sb As New StringBuilder
        While i < t.Count
            Dim s As String = t(i)
            If s = "(" Then niveau += 1
            If s = ")" Then niveau -= 1
            If niveau = 0 AndAlso EstMot(s, "FROM", "INTO") OrElse niveau < 0 Then Exit While
            If niveau = 0 AndAlso s = "," Then
                res.Add(sb.ToString.Trim) : sb.Clear()
            ElseIf Not (res.Count = 0 AndAlso sb.Length = 0 AndAlso EstMot(s, "DISTINCT", "ALL", "DISTINCTROW")) Then
                sb.Append(s)
            End If
            i += 1
        End While
        If sb.ToString.Trim <> "" Then res.Add(sb.ToString.Trim)
        Return res
    End Function

    ''' <summary>Type Jet d'une colonne sans type déclaré (expression), d'après son texte.</summary>
    Private Function TypeExpression(ByVal e As String, ByVal cnx As OleDbConnection, ByVal sql As String) As Type
        e = Regex.Replace(e, "\s+AS\s+(\[[^\]]*\]|\w+)$", "", RegexOptions.IgnoreCase).Trim
        While e.StartsWith("(") AndAlso e.EndsWith(")")
            e = e.Substring(1, e.Length - 2).Trim
        End While
        If e.StartsWith("'") OrElse e.StartsWith("""") Then Return GetType(String)
        If EstMot(e, "TRUE", "FALSE") Then Return GetType(Boolean)
        If Regex.IsMatch(e, "^-?\d+$") Then Return GetType(Integer)
        If Regex.IsMatch(e, "^-?\d*\.\d+$") Then Return GetType(Double)
        If Regex.IsMatch(e, "^#.*#$") Then Return GetType(Date)
        Dim m As Match = Regex.Match(e, "^(\w+)\s*\((.*)\)$", RegexOptions.Singleline)
        If m.Success Then
            Select Case m.Groups(1).Value.ToUpperInvariant
                Case "COUNT" : Return GetType(Integer)
                Case "ROUND", "AVG", "STDEV", "VAR" : Return GetType(Double)
                Case "SUM"
                    Dim ti As Type = TypeExpression(m.Groups(2).Value, cnx, sql)
                    If ti Is GetType(Decimal) OrElse ti Is GetType(Integer) Then Return ti
                    Return GetType(Double)
                Case "MAX", "MIN", "FIRST", "LAST" : Return TypeExpression(m.Groups(2).Value, cnx, sql)
            End Select
            Return Nothing
        End If
        m = Regex.Match(e, "^(?:(\[?\w+\]?)\.)?\[?(\w+)\]?$")
        If m.Success AndAlso Not EstMot(e, "NULL") Then
            Dim decl As String = DeclColonne(cnx, sql, m.Groups(1).Value.Trim("["c, "]"c), m.Groups(2).Value)
            If decl IsNot Nothing Then Return TypeJet(decl)
        End If
        Return Nothing
    End Function

    ''' <summary>Type déclaré d'une colonne d'une des tables de la clause FROM de la requête.</summary>
    Private Function DeclColonne(ByVal cnx As OleDbConnection, ByVal sql As String, ByVal table As String, ByVal colonne As String) As String
        For Each m As Match In Regex.Matches(sql, "\b(?:FROM|JOIN)[\s(]+\[?(\w+)\]?", RegexOptions.IgnoreCase)
            Dim nom As String = m.Groups(1).Value
            If table <> "" AndAlso Not nom.Equals(table, StringComparison.OrdinalIgnoreCase) Then Continue For
            For Each r As DataRow In InfoTable(cnx, nom).Rows
                If CStr(r("name")).Equals(colonne, StringComparison.OrdinalIgnoreCase) Then Return CStr(r("type"))
            Next
        Next
        Return Nothing
    End Function

    ''' <summary>PRAGMA table_info d'une table (cid, name, type, notnull, dflt_value, pk), mis en cache.</summary>
    Friend Function InfoTable(ByVal cnx As OleDbConnection, ByVal table As String) As DataTable
        Dim dt As DataTable = Nothing
        If cnx.Schemas.TryGetValue(table, dt) Then Return dt
        dt = New DataTable
        Using c As New SqliteCommand("PRAGMA table_info([" & table & "])", cnx.Sqlite)
            Using r = c.ExecuteReader()
                dt.Load(r)
            End Using
        End Using
        cnx.Schemas(table) = dt
        Return dt
    End Function

    ''' <summary>Type .NET de chaque colonne : type déclaré, sinon texte de l'expression, sinon valeurs.</summary>
    Friend Function TypesColonnes(ByVal sql As String, ByVal cnx As OleDbConnection, ByVal decl() As String, ByVal noms() As String, ByVal lignes As List(Of Object())) As Type()
        Dim n As Integer = decl.Length
        Dim types(n - 1) As Type
        Dim elements As List(Of String) = ElementsSelect(sql)
        Dim etoiles As Integer = elements.FindAll(Function(x) x = "*" OrElse x.EndsWith(".*")).Count
        Dim premiereEtoile As Integer = elements.FindIndex(Function(x) x = "*" OrElse x.EndsWith(".*"))
        Dim derniereEtoile As Integer = elements.FindLastIndex(Function(x) x = "*" OrElse x.EndsWith(".*"))
        Dim nExpr As Integer = 0
        For i As Integer = 0 To n - 1
            ' élément de la liste du SELECT qui a donné la colonne i
            Dim el As String = Nothing
            If etoiles = 0 AndAlso elements.Count = n Then
                el = elements(i)
            ElseIf etoiles > 0 AndAlso i < premiereEtoile Then
                el = elements(i)
            ElseIf etoiles > 0 AndAlso n - i <= elements.Count - 1 - derniereEtoile Then
                el = elements(elements.Count - (n - i))
            End If
            If Not String.IsNullOrEmpty(decl(i)) Then
                types(i) = TypeJet(decl(i))
            ElseIf el IsNot Nothing Then
                types(i) = TypeExpression(el, cnx, sql)
            End If
            If types(i) Is Nothing Then
                types(i) = GetType(String)
                Dim k As Integer = i
                For Each l As Object() In lignes
                    If TypeOf l(i) Is Long Then types(i) = If(lignes.TrueForAll(Function(x) Not TypeOf x(k) Is Long OrElse (CLng(x(k)) >= Integer.MinValue AndAlso CLng(x(k)) <= Integer.MaxValue)), GetType(Integer), GetType(Long)) : Exit For
                    If TypeOf l(i) Is Double Then types(i) = GetType(Double) : Exit For
                    If TypeOf l(i) Is Byte() Then types(i) = GetType(Byte()) : Exit For
                    If Not TypeOf l(i) Is DBNull Then Exit For
                Next
            End If
            ' une expression sans alias s'appelle Expr1000, Expr1001... comme dans Jet
            If el IsNot Nothing AndAlso String.IsNullOrEmpty(decl(i)) AndAlso Not Regex.IsMatch(el, "\s+AS\s+(\[[^\]]*\]|\w+)$", RegexOptions.IgnoreCase) AndAlso Not Regex.IsMatch(el, "^(\[?\w+\]?\.)?\[?\w+\]?$") Then
                noms(i) = "Expr" & (1000 + nExpr)
                nExpr += 1
            End If
        Next
        Return types
    End Function

    ''' <summary>Table de schéma (GetSchemaTable) aux types et noms de Jet ; colonnes de même nom : table.colonne.</summary>
    Friend Function SchemaJet(ByVal s As DataTable, ByVal noms() As String, ByVal types() As Type, ByVal decl() As String) As DataTable
        If s Is Nothing OrElse s.Rows.Count <> noms.Length Then
            s = New DataTable("SchemaTable")
            s.Columns.Add("ColumnName", GetType(String)) : s.Columns.Add("ColumnOrdinal", GetType(Integer))
            s.Columns.Add("ColumnSize", GetType(Integer)) : s.Columns.Add("DataType", GetType(Type))
            s.Columns.Add("AllowDBNull", GetType(Boolean)) : s.Columns.Add("IsExpression", GetType(Boolean))
            For i As Integer = 0 To noms.Length - 1
                s.Rows.Add(noms(i), i, -1, types(i), True, True)
            Next
        End If
        For Each n As String In {"IsLong", "IsKey", "IsUnique", "IsAutoIncrement", "IsReadOnly", "IsRowVersion", "IsHidden", "BaseTableName", "BaseColumnName"}
            If Not s.Columns.Contains(n) Then s.Columns.Add(n, If(n.StartsWith("Base"), GetType(String), GetType(Boolean)))
        Next
        For i As Integer = 0 To noms.Length - 1
            Dim r As DataRow = s.Rows(i)
            Dim nom As String = noms(i)
            If Array.FindAll(noms, Function(x) x.Equals(nom, StringComparison.OrdinalIgnoreCase)).Length > 1 AndAlso Not TypeOf r("BaseTableName") Is DBNull AndAlso CStr(r("BaseTableName")) <> "" Then
                r("ColumnName") = CStr(r("BaseTableName")) & "." & nom
            Else
                r("ColumnName") = nom
            End If
            r("DataType") = types(i)
            Dim d As String = If(decl(i), "").ToUpperInvariant
            r("IsLong") = d.Contains("MEMO") OrElse d.Contains("BLOB") OrElse d.Contains("OLE")
            If types(i) Is GetType(String) Then
                Dim m As Match = Regex.Match(d, "\((\d+)\)")
                r("ColumnSize") = If(m.Success, CInt(m.Groups(1).Value), If(CBool(r("IsLong")), 536870910, 255))
            End If
            If TypeOf r("IsKey") Is DBNull Then r("IsKey") = False
            If TypeOf r("IsUnique") Is DBNull Then r("IsUnique") = False
            If TypeOf r("IsAutoIncrement") Is DBNull Then r("IsAutoIncrement") = False
        Next
        For i As Integer = 0 To noms.Length - 1
            noms(i) = CStr(s.Rows(i)("ColumnName"))
        Next
        Return s
    End Function

#End Region

    ''' <summary>Erreur SQLite vers l'erreur Jet (SQLState = numéro d'erreur Jet).</summary>
    Friend Function Erreur(ByVal ex As SqliteException, ByVal sql As String, Optional ByVal cnx As OleDbConnection = Nothing) As OleDbException
        Dim msg As String = ex.Message
        Dim m As Match = Regex.Match(msg, "no such table: (?:\w+\.)?(\S+)")
        If m.Success Then
            If cnx IsNot Nothing AndAlso cnx.Fox IsNot Nothing Then Return New OleDbException("1", "File '" & m.Groups(1).Value & ".dbf' does not exist.", ex)
            Return New OleDbException("3078", "The Microsoft Jet database engine cannot find the input table or query '" & m.Groups(1).Value & "'.  Make sure it exists and that its name is spelled correctly.", ex)
        End If
        Select Case ex.ErrorCode
            Case SQLiteErrorCode.ReadOnly
                If sql.TrimStart.StartsWith("delete", StringComparison.OrdinalIgnoreCase) Then Return New OleDbException("3086", "Could not delete from specified tables.", ex)
                Return New OleDbException("3073", "Operation must use an updateable query.", ex)
            Case SQLiteErrorCode.Busy, SQLiteErrorCode.Locked
                Return New OleDbException("3218", "Could not update; currently locked.", ex)
            Case SQLiteErrorCode.NotADatabase, SQLiteErrorCode.Corrupt
                Return New OleDbException("3343", "Unrecognized database format.", ex)
            Case SQLiteErrorCode.Constraint
                If msg.Contains("NOT NULL") Then Return New OleDbException("3314", "The field cannot contain a Null value because the Required property for this field is set to True.  Enter a value in this field.", ex)
                Return New OleDbException("3022", "The changes you requested to the table were not successful because they would create duplicate values in the index, primary key, or relationship.  Change the data in the field or fields that contain duplicate data, remove the index, or redefine the index to permit duplicate entries and try again.", ex)
        End Select
        If msg.Contains("no such column") OrElse msg.Contains("Insufficient parameters") Then Return New OleDbException("3061", "No value given for one or more required parameters.", ex)
        If msg.Contains("syntax error") Then Return New OleDbException("3075", "Syntax error in query expression '" & sql & "'.", ex)
        Return New OleDbException("3000", msg, ex)
    End Function

End Module
