' Shared helpers for the main window. They build the title bar text, regenerate test data for user
' 00, delete the oldest archived year and read a key's toggle state.
Imports System.IO
Imports System.IO.Path
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO

Public Class uiMain

    Public Shared Function TitrePrincipal() As String
        Dim rc As String
        Dim sapp, slong As String
        Dim u As Params.ParametresUtilisateur

        u = Params.iUtilisateur
        sapp = GetApplicationVersion(Params.iSysteme.ExecutableAg, False, False, True)
        slong = GetApplicationVersion(Params.iSysteme.ExecutableAg, True, True, False)
        ' Ajout de la date du jour

        If u.Numero = -1 Then
            ' A Numero of -1 gets a title with version and date instead of a user number and name.
            rc = "Valreren - Version " & sapp & " (" & slong & ") pour windows - " & Format(Now, "D")
        Else
            rc = "Valreren - " & Format(u.Numero, "00") & " " & u.Nom
        End If

        Return rc
    End Function

    Public Shared Function RegenererJeuEssai(ByVal Titre As String) As Boolean
        Dim Reponse As MsgBoxResult

        Reponse = MsgBox(LireChaine("MsgRegenJeuEssai"), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Titre)
        ' True is returned on Yes even when the user is not 00 or the copy fails.
        If Reponse = MsgBoxResult.Yes Then
            If Params.iUtilisateur.Numero = 0 Then
                ' On ferme la base de l'utilisateur avant de la reconstituer
                Params.FermerBaseUtilisateur()
                GC.Collect()

                ' On copie la base de référence dans le dossier de l'utilisateur 00.
                Try
                    File.Copy(Params.iSysteme.CheminBaseReference, Params.iUtilisateur.CheminBase, True)
                Catch ex As Exception
                    AfficherException(ex, "", "")
                End Try
            End If
            Return True

        Else
            Return False
        End If
    End Function

    Public Shared Function PurgerExercice(ByVal exercice As Integer) As Boolean
        Dim s As String

        s = ""
        s &= LireChaine("MsgPurgeExercice2")
        s &= Format(exercice, "0000")
        s &= " ?"
        s &= vbCrLf
        s &= LireChaine("MsgPurgeExercice3")

        If MsgBox(s, MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, LireChaine("MsgPurgeExercice1")) = MsgBoxResult.Yes Then
            Journal("Purge de l'exercice le plus ancien : " & exercice, True)
            Try
                ' The folder name is the year on four digits, e.g. 2015 gives
                ' DossierUtilisateur\2015.
                Directory.Delete(Params.iUtilisateur.DossierUtilisateur & "\" & Format(exercice, "0000"), True)
                ' Index 0 is assumed to be the purged year, so callers must pass the oldest
                ' archived year; this runs only if the delete succeeded.
                Params.iUtilisateur.ExercicesArchives.RemoveAt(0)
            Catch ex As Exception
                AfficherException(ex, "", "")
                Return False
            End Try
            Return True
        Else
            Return False
        End If
    End Function

    Public Shared Function LireLock(ByVal KeyCode As Integer) As Boolean
        Dim KeyState As Byte()
        Dim rc As Boolean

        Try
            ' ReDim with 256 gives 257 elements, indices 0 to 256.
            ReDim KeyState(256)
            GetKeyboardState(KeyState)
            ' Only exactly 1 counts: toggled on and not held down; a held toggled key (0x81) reads
            ' False.
            rc = IIf(KeyState(KeyCode) = 1, True, False)
        Catch ex As Exception
            ' Any failure, such as a key code out of range, reads as not toggled.
            rc = False
        End Try

        Return rc
    End Function

End Class
