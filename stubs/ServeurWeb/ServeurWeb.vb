' Stand-in des serveurs web extérieurs : le site de l'éditeur (liste des mises à jour majlogiciel/Ag2035v7.txt
' et fichiers de mise à jour), le site de téléchargement des programmes du formulaire 2035 et les sites que
' le menu Outils ouvre. Sert les fichiers du dossier www placé à côté de lui (ou du dossier donné en second
' argument) sur http://localhost:<port>/ (8035 par défaut, ou le premier argument) ; un dossier sert son
' index.html, un fichier absent donne 404.
Imports System.IO
Imports System.Net

Module ServeurWeb
    Sub Main(ByVal args As String())
        Dim port As String = If(args.Length > 0, args(0), "8035")
        Dim racine As String = If(args.Length > 1, args(1), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "www"))
        Dim ecoute As New HttpListener()
        ecoute.Prefixes.Add("http://localhost:" & port & "/")
        ecoute.Start()
        Console.WriteLine("http://localhost:" & port & "/ -> " & racine)
        Do
            Dim demande As HttpListenerContext = ecoute.GetContext()
            Dim fichier As String = Path.Combine(racine, Uri.UnescapeDataString(demande.Request.Url.AbsolutePath).TrimStart("/"c))
            If Directory.Exists(fichier) Then fichier = Path.Combine(fichier, "index.html")
            If File.Exists(fichier) Then
                Dim octets As Byte() = File.ReadAllBytes(fichier)
                If fichier.EndsWith(".html") Then demande.Response.ContentType = "text/html; charset=utf-8"
                demande.Response.OutputStream.Write(octets, 0, octets.Length)
            Else
                demande.Response.StatusCode = 404
            End If
            Console.WriteLine(demande.Response.StatusCode & " " & demande.Request.Url.AbsolutePath)
            demande.Response.Close()
        Loop
    End Sub
End Module
