' Tient lieu du fournisseur Visual FoxPro (vfpoledb) : les tables .DBF d'un dossier (et leurs
' mémos .FPT) sont chargées dans une base SQLite en mémoire ; les tables modifiées sont réécrites
' dans leur .DBF à la fermeture de la connexion (les .CDX ne sont pas tenus à jour).
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Friend NotInheritable Class Dbf

    Private Class Champ
        Public Nom As String, Genre As Char, Position As Integer, Longueur As Integer, Decimales As Integer
    End Class

    Private Class Table
        Public Fichier As String, Entete() As Byte, LongueurLigne As Integer, Champs As New List(Of Champ)
        Public Encodage As Encoding, Memo As String, TailleBloc As Integer = 64
    End Class

    Private ReadOnly m_tables As New Dictionary(Of String, Table)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly m_modifiees As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly m_cnx As SqliteConnection
    Private Shared ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Private Shared ReadOnly DateVide As New Date(1899, 12, 30)

    Public Sub New(ByVal dossier As String, ByVal cnx As SqliteConnection)
        m_cnx = cnx
        For Each f As String In Directory.GetFiles(dossier)
            If Path.GetExtension(f).Equals(".dbf", StringComparison.OrdinalIgnoreCase) Then Charger(f)
        Next
    End Sub

    ''' <summary>Note les tables qu'une requête action modifie, à réécrire à la fermeture.</summary>
    Public Sub Marquer(ByVal sql As String)
        For Each m As Match In Regex.Matches(sql, "\b(?:FROM|INTO|UPDATE)\s*\[?(\w+)", RegexOptions.IgnoreCase)
            m_modifiees.Add(m.Groups(1).Value)
        Next
    End Sub

    Private Shared Function Encodage(ByVal marque As Byte) As Encoding
        Select Case marque
            Case &H1 : Return Encoding.GetEncoding(437)
            Case &H2 : Return Encoding.GetEncoding(850)
            Case &H64 : Return Encoding.GetEncoding(852)
            Case &HC8 : Return Encoding.GetEncoding(1250)
            Case Else : Return Encoding.GetEncoding(1252)
        End Select
    End Function

    Private Sub Charger(ByVal fichier As String)
        Dim octets() As Byte = File.ReadAllBytes(fichier)
        Dim t As New Table With {.Fichier = fichier, .Encodage = Encodage(octets(29))}
        Dim nb As Integer = BitConverter.ToInt32(octets, 4)
        Dim lgEntete As Integer = BitConverter.ToUInt16(octets, 8)
        t.LongueurLigne = BitConverter.ToUInt16(octets, 10)
        t.Entete = octets.Take(lgEntete).ToArray()
        Dim pos As Integer = 1
        Dim i As Integer = 32
        While i + 32 <= lgEntete AndAlso octets(i) <> &HD
            Dim c As New Champ With {.Nom = t.Encodage.GetString(octets, i, 11).Split(ChrW(0))(0).Trim.ToLowerInvariant,
                                     .Genre = ChrW(octets(i + 11)), .Position = pos, .Longueur = octets(i + 16), .Decimales = octets(i + 17)}
            If c.Genre = "C"c AndAlso octets(i + 17) > 0 AndAlso octets(i + 18) = 0 Then c.Longueur += octets(i + 17) * 256 : c.Decimales = 0
            t.Champs.Add(c)
            pos += c.Longueur
            i += 32
        End While
        Dim memo As String = Path.ChangeExtension(fichier, ".fpt")
        For Each f As String In Directory.GetFiles(Path.GetDirectoryName(fichier))
            If f.Equals(memo, StringComparison.OrdinalIgnoreCase) Then t.Memo = f
        Next
        Dim memos() As Byte = If(t.Memo Is Nothing, Nothing, File.ReadAllBytes(t.Memo))
        If memos IsNot Nothing Then t.TailleBloc = Math.Max(1, memos(6) * 256 + memos(7))
        Dim nom As String = Path.GetFileNameWithoutExtension(fichier).ToLowerInvariant
        m_tables(nom) = t

        Dim visibles As List(Of Champ) = t.Champs.FindAll(Function(c) c.Genre <> "0"c)
        Dim decl As New List(Of String)
        For Each c As Champ In visibles
            decl.Add("[" & c.Nom & "] " & DeclSql(c))
        Next
        Executer("CREATE TABLE [" & nom & "] (" & String.Join(", ", decl) & ")")
        Using tr = m_cnx.BeginTransaction(), cmd As New SqliteCommand("INSERT INTO [" & nom & "] VALUES (" & String.Join(",", visibles.Select(Function(c) "?")) & ")", m_cnx)
            For Each c As Champ In visibles
                cmd.Parameters.Add(New SqliteParameter())
            Next
            For n As Integer = 0 To nb - 1
                Dim debut As Integer = lgEntete + n * t.LongueurLigne
                If debut + t.LongueurLigne > octets.Length Then Exit For
                ' Rows flagged as deleted are dropped here, and EcrireTable writes back only the
                ' rows still in SQLite. A rewritten .DBF therefore comes out packed. The Visual
                ' FoxPro provider instead only marks a deleted row and keeps it in the file until
                ' the table is packed.
                If octets(debut) = AscW("*"c) Then Continue For
                For k As Integer = 0 To visibles.Count - 1
                    cmd.Parameters(k).Value = Lire(t, visibles(k), octets, debut + visibles(k).Position, memos)
                Next
                cmd.ExecuteNonQuery()
            Next
            tr.Commit()
        End Using
    End Sub

    Private Shared Function DeclSql(ByVal c As Champ) As String
        Select Case c.Genre
            Case "C"c : Return "TEXT(" & c.Longueur & ")"
            Case "N"c, "F"c : Return "NUMERIC(" & c.Longueur & "," & c.Decimales & ")"
            Case "D"c : Return "DATE"
            Case "T"c : Return "DATETIME"
            Case "L"c : Return "LOGICAL"
            Case "M"c : Return "MEMO"
            Case "I"c : Return "INTEGER"
            Case "B"c : Return "DOUBLE"
            Case "Y"c : Return "CURRENCY"
            Case Else : Return "BLOB"
        End Select
    End Function

    Private Function Lire(ByVal t As Table, ByVal c As Champ, ByVal o() As Byte, ByVal p As Integer, ByVal memos() As Byte) As Object
        Dim texte As String = t.Encodage.GetString(o, p, c.Longueur)
        Select Case c.Genre
            Case "C"c : Return texte.TrimEnd(" "c, ChrW(0))
            Case "N"c, "F"c
                Dim d As Decimal
                If Decimal.TryParse(texte.Trim, NumberStyles.Float, Inv, d) Then Return d
                Return 0D
            Case "D"c
                Dim d As Date
                If Date.TryParseExact(texte, "yyyyMMdd", Inv, DateTimeStyles.None, d) Then Return d.ToString(SqlJet.FormatDate, Inv)
                Return DateVide.ToString(SqlJet.FormatDate, Inv)
            Case "T"c
                Dim jour As Integer = BitConverter.ToInt32(o, p)
                If jour = 0 Then Return DateVide.ToString(SqlJet.FormatDate, Inv)
                Return New Date(1, 1, 1).AddDays(jour - 1721426).AddMilliseconds(BitConverter.ToInt32(o, p + 4)).ToString(SqlJet.FormatDate, Inv)
            Case "L"c : Return If("TtYy".IndexOf(texte(0)) >= 0, 1, 0)
            Case "I"c : Return BitConverter.ToInt32(o, p)
            Case "B"c : Return BitConverter.ToDouble(o, p)
            Case "Y"c : Return BitConverter.ToInt64(o, p) / 10000D
            Case "M"c
                Dim bloc As Integer = If(c.Longueur = 4, BitConverter.ToInt32(o, p), CInt(Val(texte)))
                If bloc <= 0 OrElse memos Is Nothing OrElse bloc * t.TailleBloc + 8 > memos.Length Then Return ""
                Dim deb As Integer = bloc * t.TailleBloc
                Dim lg As Integer = memos(deb + 4) << 24 Or memos(deb + 5) << 16 Or memos(deb + 6) << 8 Or memos(deb + 7)
                Return t.Encodage.GetString(memos, deb + 8, Math.Min(lg, memos.Length - deb - 8))
            Case Else
                Dim b(c.Longueur - 1) As Byte
                Array.Copy(o, p, b, 0, c.Longueur)
                Return b
        End Select
    End Function

    Private Sub Executer(ByVal sql As String)
        Using cmd As New SqliteCommand(sql, m_cnx)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Réécrit le .DBF (et le .FPT) de chaque table modifiée depuis l'ouverture.</summary>
    Public Sub Ecrire()
        For Each nom As String In m_modifiees
            Dim t As Table = Nothing
            If m_tables.TryGetValue(nom, t) Then EcrireTable(nom, t)
        Next
        m_modifiees.Clear()
    End Sub

    Private Sub EcrireTable(ByVal nom As String, ByVal t As Table)
        Dim visibles As List(Of Champ) = t.Champs.FindAll(Function(c) c.Genre <> "0"c)
        Dim lignes As New List(Of Object())
        Using cmd As New SqliteCommand("SELECT * FROM [" & nom & "] ORDER BY rowid", m_cnx), r = cmd.ExecuteReader()
            While r.Read()
                Dim l(visibles.Count - 1) As Object
                For k As Integer = 0 To visibles.Count - 1
                    l(k) = SqlJet.LireBrut(r, k)
                Next
                lignes.Add(l)
            End While
        End Using
        Dim memos As New MemoryStream()
        If t.Memo IsNot Nothing Then
            Dim entete As Byte() = File.ReadAllBytes(t.Memo).Take(512).ToArray()
            memos.Write(entete, 0, entete.Length)
            memos.SetLength(Math.Max(512, t.TailleBloc))
            memos.Position = memos.Length
        End If
        Using f As New FileStream(t.Fichier, FileMode.Create, FileAccess.Write)
            Dim h() As Byte = CType(t.Entete.Clone(), Byte())
            h(1) = CByte(Date.Today.Year Mod 100) : h(2) = CByte(Date.Today.Month) : h(3) = CByte(Date.Today.Day)
            BitConverter.GetBytes(lignes.Count).CopyTo(h, 4)
            f.Write(h, 0, h.Length)
            For Each l As Object() In lignes
                Dim b(t.LongueurLigne - 1) As Byte
                For k As Integer = 0 To b.Length - 1
                    b(k) = 32
                Next
                For Each c As Champ In t.Champs.FindAll(Function(x) x.Genre = "0"c)
                    Array.Clear(b, c.Position, c.Longueur)
                Next
                For k As Integer = 0 To visibles.Count - 1
                    Ecrire(t, visibles(k), l(k), b, memos)
                Next
                f.Write(b, 0, b.Length)
            Next
            f.WriteByte(&H1A)
        End Using
        If t.Memo IsNot Nothing Then
            Dim m() As Byte = memos.ToArray()
            Dim libre As Integer = m.Length \ t.TailleBloc
            m(0) = CByte(libre >> 24 And 255) : m(1) = CByte(libre >> 16 And 255) : m(2) = CByte(libre >> 8 And 255) : m(3) = CByte(libre And 255)
            File.WriteAllBytes(t.Memo, m)
        End If
    End Sub

    Private Sub Ecrire(ByVal t As Table, ByVal c As Champ, ByVal v As Object, ByVal b() As Byte, ByVal memos As MemoryStream)
        Dim texte As String = Nothing
        Dim nul As Boolean = TypeOf v Is DBNull
        Select Case c.Genre
            Case "C"c : texte = If(nul, "", Convert.ToString(v, Inv)).PadRight(c.Longueur)
            Case "N"c, "F"c
                If Not nul Then texte = Convert.ToDecimal(SqlJet.Convertir(v, GetType(Decimal))).ToString("F" & c.Decimales, Inv).PadLeft(c.Longueur)
            Case "D"c, "T"c
                Dim d As Object = If(nul, Nothing, SqlJet.Convertir(v, GetType(Date)))
                If TypeOf d Is Date AndAlso CDate(d) <> DateVide Then
                    If c.Genre = "D"c Then
                        texte = CDate(d).ToString("yyyyMMdd", Inv)
                    Else
                        BitConverter.GetBytes(CInt(CDate(d).Date.Subtract(New Date(1, 1, 1)).TotalDays) + 1721426).CopyTo(b, c.Position)
                        BitConverter.GetBytes(CInt(CDate(d).TimeOfDay.TotalMilliseconds)).CopyTo(b, c.Position + 4)
                    End If
                ElseIf c.Genre = "T"c Then
                    Array.Clear(b, c.Position, 8)
                End If
            Case "L"c : texte = If(Not nul AndAlso CBool(SqlJet.Convertir(v, GetType(Boolean))), "T", "F")
            Case "I"c : BitConverter.GetBytes(If(nul, 0, Convert.ToInt32(v))).CopyTo(b, c.Position)
            Case "B"c : BitConverter.GetBytes(If(nul, 0.0, Convert.ToDouble(v))).CopyTo(b, c.Position)
            Case "Y"c : BitConverter.GetBytes(If(nul, 0L, CLng(Convert.ToDecimal(v) * 10000D))).CopyTo(b, c.Position)
            Case "M"c
                Dim s As String = If(nul, "", Convert.ToString(v, Inv))
                Dim bloc As Integer = 0
                If s <> "" AndAlso t.Memo IsNot Nothing Then
                    bloc = CInt(memos.Length \ t.TailleBloc)
                    Dim d() As Byte = t.Encodage.GetBytes(s)
                    memos.Write({0, 0, 0, 1, CByte(d.Length >> 24 And 255), CByte(d.Length >> 16 And 255), CByte(d.Length >> 8 And 255), CByte(d.Length And 255)}, 0, 8)
                    memos.Write(d, 0, d.Length)
                    memos.SetLength(((memos.Length + t.TailleBloc - 1) \ t.TailleBloc) * t.TailleBloc)
                    memos.Position = memos.Length
                End If
                If c.Longueur = 4 Then BitConverter.GetBytes(bloc).CopyTo(b, c.Position) Else texte = If(bloc = 0, "", bloc.ToString(Inv)).PadLeft(c.Longueur)
            Case Else
                If TypeOf v Is Byte() Then Array.Copy(CType(v, Byte()), 0, b, c.Position, Math.Min(c.Longueur, CType(v, Byte()).Length))
        End Select
        If texte IsNot Nothing Then
            Dim o() As Byte = t.Encodage.GetBytes(texte)
            Array.Copy(o, 0, b, c.Position, Math.Min(o.Length, c.Longueur))
        End If
    End Sub

End Class
