Imports ICSharpCode.SharpZipLib.Zip

''' <summary>
''' Compresse un dossier dans un fichier zip ; les entrées sont nommées relativement au dossier,
''' de sorte que le zip de la sauvegarde commence par "Valreren\" comme la restauration l'attend.
''' </summary>
Public Class FileZipWrapper
    Public Sub ZipFolder(ByVal DossierSource As String, ByVal FichierZip As String)
        Dim zip As New FastZip
        zip.CreateEmptyDirectories = True
        zip.CreateZip(FichierZip, DossierSource, True, "")
    End Sub
End Class
