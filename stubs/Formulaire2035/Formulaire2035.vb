' Stand-in des programmes officiels du formulaire 2035, servis par le site de téléchargement sous le nom
' df<année>.exe et installés sous le nom ed<année>n.exe.
' - df<année>.exe : OutilsCompta.TelechargementDeclaration2035 l'enregistre dans le dossier de Valreren et le
'   lance avec "-over=all -silent" ; il installe à côté de lui le programme d'impression ed<année>n.exe (en
'   s'y recopiant, en remplaçant l'ancien avec -over=all), sans fenêtre.
' - ed<année>n.exe : OutilsCompta.EditionDeclaration2035 le lance avec "NN\ <année>" ; il montre ses arguments
'   et le dossier des données de l'utilisateur qu'on lui désigne (NN sous son propre dossier) avec ses fichiers.
Imports System.IO
Imports System.Windows.Forms

Module Formulaire2035
    Sub Main(ByVal args As String())
        Dim programme As String = Reflection.Assembly.GetEntryAssembly().Location.Replace("\"c, "/"c)
        Dim dossier As String = Path.GetDirectoryName(programme)
        Dim nom As String = Path.GetFileNameWithoutExtension(programme).ToLower
        Console.WriteLine(nom & " " & String.Join(" ", args))
        If nom.StartsWith("df") Then
            File.Copy(programme, Path.Combine(dossier, "ed" & nom.Substring(2) & "n.exe"), args.Contains("-over=all"))
        Else
            Dim donnees As String = Path.Combine(dossier, args(0).Replace("\"c, "/"c).TrimEnd("/"c))
            MessageBox.Show("Arguments : " & String.Join(" ", args) & vbCrLf & "Dossier des données : " & donnees & vbCrLf &
                            String.Join(", ", Directory.GetFiles(donnees).Select(Function(f) Path.GetFileName(f))),
                            "Déclaration 2035 des revenus " & args(1))
        End If
    End Sub
End Module
