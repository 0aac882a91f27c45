' Stand-in for the COM library "Microsoft Shell Controls and Automation" (Shell32) and its
' Shell.Application object, which Mono does not have. Only what the backup and the restore call:
' NameSpace of a folder or of a folder inside a .zip, Items, Name and CopyHere.
Imports System.IO
Imports System.IO.Compression
Imports System.Runtime.InteropServices

Namespace Shell32

    ''' <summary>Shell.Application: CreateObject("Shell.Application") makes this class.</summary>
    <ProgId("Shell.Application"), ComVisible(True)>
    Public Class ShellApplication
        Public Function [NameSpace](vDir As Object) As Folder
            Return Folder.Ouvrir(CStr(vDir))
        End Function
    End Class

    ''' <summary>A folder of the disk, or a folder inside a .zip file (read only).</summary>
    Public Class Folder
        Friend Chemin As String
        Friend Zip As String
        Friend DansZip As String

        Friend Shared Function Ouvrir(chemin As String) As Folder
            chemin = chemin.Replace("\"c, "/"c).TrimEnd("/"c)
            If Directory.Exists(chemin) Then Return New Folder With {.Chemin = chemin}
            ' un dossier dans un zip : <fichier>.zip/<dossier>
            Dim i = chemin.ToLowerInvariant().IndexOf(".zip")
            If i > 0 AndAlso File.Exists(chemin.Substring(0, i + 4)) Then
                Dim f As New Folder With {.Zip = chemin.Substring(0, i + 4), .DansZip = chemin.Substring(i + 4).Trim("/"c)}
                If f.DansZip <> "" Then f.DansZip &= "/"
                Using a = ZipFile.OpenRead(f.Zip)
                    If f.DansZip = "" OrElse a.Entries.Any(Function(e) e.FullName.Replace("\"c, "/"c).StartsWith(f.DansZip)) Then Return f
                End Using
            End If
            Return Nothing
        End Function

        Public Function Items() As FolderItems
            Dim l As New FolderItems
            If Zip Is Nothing Then
                For Each d In Directory.GetDirectories(Chemin)
                    l.Add(New FolderItem With {.Name = IO.Path.GetFileName(d), .Chemin = d})
                Next
                For Each f In Directory.GetFiles(Chemin)
                    l.Add(New FolderItem With {.Name = IO.Path.GetFileName(f), .Chemin = f})
                Next
            Else
                Using a = ZipFile.OpenRead(Zip)
                    Dim noms As New List(Of String)
                    For Each e In a.Entries
                        Dim n = e.FullName.Replace("\"c, "/"c)
                        If Not n.StartsWith(DansZip) OrElse n.Length = DansZip.Length Then Continue For
                        Dim reste = n.Substring(DansZip.Length)
                        Dim premier = reste.Split("/"c)(0)
                        If premier <> "" AndAlso Not noms.Contains(premier) Then
                            noms.Add(premier)
                            l.Add(New FolderItem With {.Name = premier, .Zip = Zip, .Chemin = DansZip & premier, .EstDossier = reste.Contains("/")})
                        End If
                    Next
                End Using
            End If
            Return l
        End Function

        ''' <summary>Copies a file or a whole folder here; existing files are overwritten (the options are ignored).</summary>
        Public Sub CopyHere(vItem As Object, Optional vOptions As Object = Nothing)
            ' The copy is done synchronously and has finished when this call returns, unlike the
            ' real Shell, whose CopyHere can return before the copy is complete.
            Dim item = CType(vItem, FolderItem)
            ' Chemin is set only for folders on disk, so a folder opened inside a .zip cannot
            ' receive items in this stub, whereas the real Shell can copy items into a zip folder.
            Dim cible = IO.Path.Combine(Chemin, item.Name)
            If item.Zip Is Nothing Then
                If Directory.Exists(item.Chemin) Then
                    CopierDossier(item.Chemin, cible)
                Else
                    File.Copy(item.Chemin, cible, True)
                End If
            Else
                Using a = ZipFile.OpenRead(item.Zip)
                    For Each e In a.Entries
                        Dim n = e.FullName.Replace("\"c, "/"c)
                        If n = item.Chemin OrElse n.StartsWith(item.Chemin & "/") Then
                            Dim dest = cible & n.Substring(item.Chemin.Length)
                            If n.EndsWith("/") Then
                                Directory.CreateDirectory(dest)
                            Else
                                Directory.CreateDirectory(IO.Path.GetDirectoryName(dest))
                                e.ExtractToFile(dest, True)
                            End If
                        End If
                    Next
                End Using
            End If
        End Sub

        Private Shared Sub CopierDossier(source As String, cible As String)
            Directory.CreateDirectory(cible)
            For Each f In Directory.GetFiles(source)
                File.Copy(f, IO.Path.Combine(cible, IO.Path.GetFileName(f)), True)
            Next
            For Each d In Directory.GetDirectories(source)
                CopierDossier(d, IO.Path.Combine(cible, IO.Path.GetFileName(d)))
            Next
        End Sub
    End Class

    Public Class FolderItems
        Inherits List(Of FolderItem)
    End Class

    Public Class FolderItem
        Public Property Name As String
        Friend Chemin As String
        Friend Zip As String
        Friend EstDossier As Boolean
    End Class

End Namespace
