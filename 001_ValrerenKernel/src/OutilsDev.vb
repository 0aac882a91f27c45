Imports System.Data
Imports System.Windows.Forms
Imports ICSharpCode.SharpZipLib.Zip
Imports System.IO
Imports ICSharpCode.SharpZipLib.Core
Imports Microsoft.VisualBasic.FileIO

''' <summary>
''' These developer helpers are mostly limited to development mode.
''' </summary>
Public Module OutilsDev

    ' Declaration pour trucages ponctuels
    ' --------------------------------------------------------------------
    Public Sub Test()
    End Sub

    ' Afficher la liste des dimensions des colonnes d'une grille
    ' --------------------------------------------------------------------
    Public Sub AfficherLargeurColonnes(dv As DataGridView)
        ' Outside development mode, nothing is shown and the clipboard is untouched.
        If Not iDeveloppement.ModeDeveloppement Then Exit Sub
        Dim i As Integer
        Dim msg As String = ""
        Dim msg2 As String = ""
        Dim msg3 As String = ""

        ' Three layouts are built: a readable list for the message box, "Header:width, " pairs,
        ' and bare widths such as "80, 120, ", ready for an Integer array passed to
        ' DefinirLargeurColonnes.
        For i = 0 To dv.Columns.Count - 1
            msg = msg & i.ToString
            msg = msg & " (" & dv.Columns(i).HeaderText & ")"
            msg = msg & " : "
            msg = msg & dv.Columns(i).Width.ToString
            msg = msg & Chr(13) & Chr(10)

            msg2 = msg2 & dv.Columns(i).HeaderText
            msg2 = msg2 & ":"
            msg2 = msg2 & dv.Columns(i).Width.ToString
            msg2 = msg2 & ", "

            msg3 = msg3 & dv.Columns(i).Width.ToString
            msg3 = msg3 & ", "
        Next
        MsgBox(msg, MsgBoxStyle.OkOnly, "AfficherLargeurColonnes")
        System.Windows.Forms.Clipboard.SetText(msg2 & vbCr & vbLf & msg3)
    End Sub

    ' Inscrire un message "En cours de développement"
    ' --------------------------------------------------------------------
    Public Sub EnCours(Optional ByVal message As String = "")
        Dim msg As String = ""
        msg = "En cours de développement"
        If message = "" Then
            msg = msg & "..."
        Else
            msg = msg & " : " & message
        End If
        ' Pending painting is processed before the modal box blocks the screen.
        System.Windows.Forms.Application.DoEvents()
        MsgBox(msg, MsgBoxStyle.Exclamation)

    End Sub

    '   Obtenir le chemin courant de l'exécution
    ' --------------------------------------------------------------------
    Public Function app_path() As String
        '   Retourne le dossier depuis lequel est la DLL s'exécute

        Dim answer As String = Nothing

        answer = System.Reflection.Assembly.GetExecutingAssembly().GetName().CodeBase

        ' remove "file:///" from the beginning
        If Left(answer, 8) = "file:///" Then
            answer = Right(answer, Len(answer) - 8)
        End If

        ' convert the URL style to a path style
        answer = Replace(answer, "/", "\")

        ' strip off the assembly. Find the first \ searching
        ' from the right
        Dim i As Integer = InStrRev(answer, "\")

        ' remove everything after it.
        If i > 0 Then
            ' Left keeps the backslash found, so the result ends with the folder separator.
            answer = Left(answer, i)
        End If

        ' make sure there is a \ at the end
        If Right(answer, 1) <> "\" Then
            answer = answer & "\"
        End If

        Return answer
    End Function

    ' Journaliser
    ' --------------------------------------------------------------------
    Public Sub Journal(msg As String, Optional avecdate As Boolean = True)

        ' Errors are ignored, so logging never interrupts the caller.
        Try

            ' Pour un fichier .log texte
            Dim m As String
            m = ""
            ' Appends to Journal.log in the startup folder, opening and closing the file on each
            ' call.
            With New StreamWriter(System.Windows.Forms.Application.StartupPath() & "\Journal.log", True)
                If avecdate Then m = m & Now.ToShortDateString & " " & Now.ToLongTimeString & " "
                ' The user number is padded to two digits, so 7 gives "Util07".
                m = m & "Util" & Format(iUtilisateur.Numero, "00") & " "
                m = m & msg
                .WriteLine(m)
                .Close()
            End With

            ' Pour l'event viewer NT - ERREUR DDE (après le fichier : sous Mono, le second appel échoue)
            My.Application.Log.WriteEntry(IIf(avecdate, Now.ToString() & " ", "") & msg)

        Catch ex As Exception
        End Try

    End Sub

    ' Enregistrer une datatable
    ' --------------------------------------------------------------------
    Public Sub EnregistrerDatatable(dt As System.Data.DataTable, fichier As String, Optional nomtable As String = "DEBUG")

        If Not iDeveloppement.ModeDeveloppement Then Exit Sub

        ' Copier le datatable pour pouvoir ajouter un nom facilement
        Dim ds As New System.Data.DataTable
        ' The table is copied so that renaming it leaves the caller's table untouched. WriteXml
        ' needs a non-empty TableName.
        ds = dt.Copy
        Try
            ds.TableName = nomtable
            ' An existing file is overwritten, and write errors are ignored.
            ds.WriteXml(fichier)
        Catch ex As Exception
        End Try

    End Sub

End Module
