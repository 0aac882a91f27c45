' Stand-in du programme de mise à jour FISImaj2.exe. FISImaj2.VerifierEtInstallerMAJ le lance depuis le dossier
' de Valreren, avec pour argument le fichier de mise à jour qu'il vient de télécharger dans le dossier FISImaj,
' puis Valreren se ferme. Il montre ses arguments et la mise à jour trouvée dans FISImaj (chemin, taille) ;
' installer une autre version de Valreren n'a pas de sens ici.
Imports System.IO
Imports System.Windows.Forms

Module FISImaj2
    Sub Main(ByVal args As String())
        Dim maj As String = Path.Combine(Environment.CurrentDirectory.Replace("\"c, "/"c), "FISImaj", String.Join(" ", args))
        MessageBox.Show("Arguments : " & String.Join(" ", args) & vbCrLf & "Mise à jour : " & maj & vbCrLf &
                        If(File.Exists(maj), New FileInfo(maj).Length & " octets", "introuvable"), "FISImaj2")
    End Sub
End Module
