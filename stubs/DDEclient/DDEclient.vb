' Stand-in de DDEclient.exe, le client DDE qu'Outils.DDE_LireLibelle lance pour obtenir le nom du patient en
' cours dans le logiciel du cabinet. La demande est dans la section [in] du fichier DDEclient.ini placé à côté
' de lui : applic (le serveur DDE), file (le sujet), name1 et name2 (les éléments). Le logiciel du cabinet est
' représenté ici par son fichier d'échange : le fichier INI nommé par file, dont la section applic donne les
' valeurs des clés name1 et name2. La réponse "valeur1 valeur2" remplace l'attente "*" de [out] result.
Imports System.IO

Module DDEclient
    Sub Main()
        Dim ini As String = Path.Combine(Path.GetDirectoryName(Reflection.Assembly.GetEntryAssembly().Location.Replace("\"c, "/"c)), "DDEclient.ini")
        Dim demande As String() = File.ReadAllLines(ini)
        Dim applic As String = Lire(demande, "in", "applic")
        Dim fichier As String = Lire(demande, "in", "file")
        Dim echange As String() = If(File.Exists(fichier), File.ReadAllLines(fichier), New String() {})
        Dim resultat As String = (Lire(echange, applic, Lire(demande, "in", "name1")) & " " & Lire(echange, applic, Lire(demande, "in", "name2"))).Trim
        Console.WriteLine("DDEclient " & applic & " " & fichier & " : " & resultat)
        ' Le fichier est remplacé d'un coup : Valreren le relit pendant l'attente.
        File.WriteAllLines(ini & ".tmp", demande.Select(Function(l) If(l.Trim.StartsWith("result="), "result=" & resultat, l)))
        File.Replace(ini & ".tmp", ini, Nothing)
    End Sub

    Function Lire(ByVal Lignes As String(), ByVal Section As String, ByVal Cle As String) As String
        Dim dansSection As Boolean = False
        For Each l As String In Lignes
            l = l.Trim
            If l.StartsWith("[") Then
                dansSection = String.Compare(l, "[" & Section & "]", True) = 0
            ElseIf dansSection AndAlso l.Contains("=") AndAlso String.Compare(l.Substring(0, l.IndexOf("=")).Trim, Cle, True) = 0 Then
                Return l.Substring(l.IndexOf("=") + 1).Trim
            End If
        Next
        Return ""
    End Function
End Module
