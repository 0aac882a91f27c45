' Imports a FoxPro tables folder into the user's Access base, and can also import archived years.
' On load the form searches the drives for a standard source folder, and ActiverDesactiver sets
' m_dossierAg5 from whichever radio button is checked. When that folder holds agfuser.dbf,
' ActiverDesactiver fills the user list from it. btnGo_Click builds the source path from that
' folder and the selected list item, closes the user base and converts the tables. It then
' rebuilds one base per archived year when imparc is checked. Every file name is appended straight
' onto the folder strings, so those folders must end with a backslash.
Imports System.IO
Imports OleDb
Imports Valreren.Kernel
Imports Valreren.Kernel.Params
Public Class frmImportationDeVersion5
    ''' <summary>
    ''' Set once in Load to the first drive holding \WAG2035\, or C: when no drive does.
    ''' </summary>
    Private m_dossierAg5std As String = ""
    ''' <summary>
    ''' Current source folder, ending with a backslash; it is rewritten by each ActiverDesactiver
    ''' call.
    ''' </summary>
    Private m_dossierAg5 As String = ""

    Private Sub CtrlExit1_agClick() Handles CtrlExit1.agClick
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click
        Dim dossier As String
        Dim ok As Boolean
        Dim inter As Boolean

        ' Demo users and user number 0 are refused before anything is touched.
        If iUtilisateur.UtilisateurDemo Or iUtilisateur.Numero = 0 Then
            OutilsEcran.MessageInformation("MsgAttention", "Err00082")
            Exit Sub
        End If

        dossier = ""

        ' With agfuser.dbf, each user's tables sit in a subfolder named by the first two
        ' characters of the list item, so "03 - Name" gives m_dossierAg5 & "03". Without it, the
        ' folder itself is the source.
        If File.Exists(m_dossierAg5 & "agfuser.dbf") Then
            ' Exactly one selected user is required; otherwise the click does nothing.
            If lbUsers.SelectedItems.Count <> 1 Then
                Exit Sub
            Else
                dossier = m_dossierAg5 & Strings.Left(lbUsers.SelectedItems(0), 2)
            End If
        Else
            dossier = m_dossierAg5
        End If

        If Not Reprise.VerifierVersionTablesFoxpro(dossier) Then
            Exit Sub
        End If

        inter = False
        Cursor = Cursors.WaitCursor
        CtrlExit1.Enabled = False
        btnGo.Enabled = False
        ' The user base is closed and a collection forced before the import writes into that base.
        Params.FermerBaseUtilisateur()
        System.GC.Collect()
        grp1.Enabled = False
        grp2.Enabled = False
        grp3.Enabled = False
        grp4.Visible = True

        ' The same table list is used for the current year and for every archived year.
        Dim tableExercice As String() = {"agfsys", "agfadm", "agfamo", "agfbro", "agfecr", "agflex", "agflib", "agfnom", "agfout", "agfpar", "agfplc", "agfprm", "agfrub", "agfrap"}
        Dim txt As String
        Outils.Attendre(3)

        txt = Ressources.LireChaine("Lib00169")
        exec.Text = txt
        Application.DoEvents()
        ' inter is read afterwards to choose between the error and information messages.
        If Reprise.Foxpro2Access(dossier, tableExercice, iUtilisateur.CheminBase, True, pgb, pgbl, pgt, True, inter) Then
            ' These follow-up steps run only when the main conversion reports success.
            Reprise.CompleterAgfpar(iSysteme.CheminBaseReference, iUtilisateur.CheminBase)
            Reprise.TraiterImageFond(iUtilisateur.CheminBase)
            Reprise.TraiterFichierParametrage2035(dossier, iUtilisateur.DossierUtilisateur)

            ' Every subfolder beside the user's base that holds an valreren.mdb is deleted before
            ' archived years are reimported. A folder that cannot be deleted is skipped silently
            ' so the import continues.
            For Each d As String In System.IO.Directory.GetDirectories(Path.GetDirectoryName(iUtilisateur.CheminBase))
                If File.Exists(d & "\valreren.mdb") Then
                    Try
                        Directory.Delete(d, True)
                    Catch ex As Exception

                    End Try

                End If
            Next

            ' Only subfolders named by exactly four numeric characters and holding agfecr.dbf are
            ' imported as years.
            If imparc.Checked Then
                Dim rep1 As String = ""
                Dim rep2 As String = ""
                Dim dossier2 As String
                Dim Dbase2 As String

                dossier2 = dossier
                Dbase2 = iUtilisateur.CheminBase
                For Each rep As String In System.IO.Directory.GetDirectories(dossier2)
                    If File.Exists(rep & "\agfecr.dbf") Then
                        ' Mid reads the fifth character from the end, so "...\1234" passes while
                        ' "...\x1234" fails.
                        If IsNumeric(Strings.Right(rep, 4)) And Mid(rep, Len(rep) - 4, 1) = "\" Then
                            rep1 = dossier2 & "\" & Strings.Right(rep, 4)
                            rep2 = Path.GetDirectoryName(Dbase2) & "\" & Strings.Right(rep, 4)
                            If Not Directory.Exists(rep2) Then
                                Directory.CreateDirectory(rep2)
                            End If
                            rep2 = rep2 & "\valreren.mdb"
                            If Not File.Exists(rep2) Then
                                ' The reference base is copied only when absent, but the earlier
                                ' loop has already deleted every year folder holding valreren.mdb.
                                File.Copy(iSysteme.CheminBaseReference, rep2, True)
                            End If
                            Application.DoEvents()
                            txt = Ressources.LireChaine("Lib00170")
                            exec.Text = txt.Replace("%EX%", Strings.Right(rep, 4))
                            Application.DoEvents()
                            ' No interruption flag is passed here, so failures of year imports do
                            ' not change the final message.
                            Reprise.Foxpro2Access(rep1, tableExercice, rep2, True, pgb, pgbl, pgt, False)
                        End If
                    End If
                Next
            End If
            exec.Text = Ressources.LireChaine("Lib00154")
            pgt.Text = ""
            Application.DoEvents()
            If inter Then
                OutilsEcran.MessageErreur("Titre00147", "Msg000106")
            Else
                OutilsEcran.MessageInformation("Titre00147", "Msg000103")
            End If
        Else
            OutilsEcran.MessageErreur("Titre00147", "Msg000104")
        End If

        ' The form closes with OK whether the import succeeded or not.
        Cursor = Cursors.Default
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub frmImportation5_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        OutilsEcran.ChangerLook(Me, True)
        OutilsEcran.ChangerTaille(Me)

        OutilsEcran.ChangerTitre(Me, "", Me.Text)
        Me.CancelButton = CtrlExit1.btnExit

        Dim i As Integer = 0
        ' If no drive matches, the loop leaves i at Asc("Z") + 1, which the next line turns back
        ' into C.
        For i = Asc("C") To Asc("Z")
            If Directory.Exists(Chr(i) & ":\WAG2035\") Then Exit For
        Next

        If i > Asc("Z") Then i = Asc("C")
        m_dossierAg5std = Chr(i) & ":\WAG2035\"
        Me.rb1std.Text = Me.rb1std.Text & "(" & m_dossierAg5std & ")"
        CtrlExit1.ToolTip1.Active = False

        Me.ActiverDesactiver()
    End Sub

    Private Sub frmImportation5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        OutilsEcran.TraiterKeyDown(sender, e)
    End Sub

    Private Sub frmImportation5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        OutilsEcran.TraiterKeyPress(sender, e)
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grp1.Enter

    End Sub

    Private Sub btnDossier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDossier.Click
        With FolderBrowserDialog1
            Dim choix As String
            .Description = Ressources.LireChaine("Lib00153")

            ' A chosen folder is kept only if DossierAg5ok accepts it; on refusal, the caption is
            ' reset and the custom option unchecked.
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                choix = .SelectedPath
                OutilsConv.AjouterAntislash(choix)
                If Me.DossierAg5ok(choix) Then
                    btnDossier.Text = choix
                    If Not rb1perso.Checked Then rb1perso.Checked = True
                Else
                    OutilsEcran.MessageErreur("Titre00147", "Err00068")
                    btnDossier.Text = Ressources.LireChaine("Msg000105")
                    rb1perso.Checked = False
                End If
            Else
                ' On cancel the current caption is checked again, so the custom option never stays
                ' checked with an unusable folder.
                OutilsConv.AjouterAntislash(btnDossier.Text)
                If Not DossierAg5ok(btnDossier.Text) Then
                    btnDossier.Text = Ressources.LireChaine("Msg000105")
                    rb1perso.Checked = False
                End If
            End If
        End With

        Me.ActiverDesactiver()
    End Sub

    ''' <summary>
    ''' A folder is accepted if it has the multi-user agfuser.dbf or agfbro.dbf from the table list.
    ''' </summary>
    Private Function DossierAg5ok(ByVal dossier As String) As Boolean
        If File.Exists(dossier & "agfuser.dbf") Or File.Exists(dossier & "agfbro.dbf") Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Switching between the two radio buttons raises both CheckedChanged handlers; this one
    ''' refreshes on either change.
    ''' </summary>
    Private Sub rb1std_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb1std.CheckedChanged
        Me.ActiverDesactiver()
    End Sub

    ''' <summary>
    ''' Refreshes the enabled groups and the user list, and sets m_dossierAg5 from the checked radio
    ''' button. grp3 ends enabled only when a user is preselected or the folder is single-user.
    ''' </summary>
    Private Sub ActiverDesactiver()
        If Not Me.rb1std.Checked And Not Me.rb1perso.Checked Then
            Me.grp2.Enabled = False
            Me.grp3.Enabled = False
            Me.grp3.Enabled = False
            Me.grp4.Visible = False

            Me.lbUsers.Items.Clear()
        Else
            If Me.rb1std.Checked Then
                Me.m_dossierAg5 = Me.m_dossierAg5std
            Else
                Me.m_dossierAg5 = Me.btnDossier.Text
            End If
            Me.lbUsers.Items.Clear()
            Me.grp3.Enabled = False

            Try
                If File.Exists(m_dossierAg5 & "agfuser.dbf") Then
                    Dim cnx As OleDbConnection
                    Dim da As OleDbDataAdapter
                    Dim dt As DataTable

                    ' The Visual FoxPro OLE DB provider treats the folder as a database. The
                    ' connection is disposed in Finally, once the rows are copied into the
                    ' DataTable.
                    cnx = New OleDbConnection("Provider=vfpoledb.1;Data Source=" & m_dossierAg5 & ";Collating Sequence=machine")
                    Try
                        cnx.Open()
                        da = New OleDbDataAdapter("select * from agfuser", cnx)
                        dt = New DataTable
                        da.Fill(dt)
                    Finally
                        cnx.Dispose()
                    End Try
                    For Each r As DataRow In dt.Rows
                        ' NUM is padded to two digits because btnGo_Click takes the first two
                        ' characters as the subfolder name, e.g. 3 becomes "03".
                        Me.lbUsers.Items.Add(Strings.Format(r("NUM"), "00") & " - " & r("NOM"))
                        ' The current user's row is preselected, which enables grp3 straight away.
                        If r("NUM") = iUtilisateur.Numero Then
                            Me.lbUsers.SelectedIndex = Me.lbUsers.Items.Count - 1
                            Me.grp3.Enabled = True
                        End If
                    Next
                    Me.grp2.Enabled = True
                Else
                    ' In single-user mode the folder itself is the only list item and is
                    ' preselected.
                    Me.lbUsers.Items.Add(m_dossierAg5)
                    Me.lbUsers.SelectedIndex = 0
                    Me.grp2.Enabled = True
                    Me.grp3.Enabled = True
                End If
            Catch ex As Exception
                Me.grp2.Enabled = False
                Outils.AfficherException(ex, "", "")
                Exit Sub
            End Try
            Me.grp4.Visible = False
        End If
    End Sub
    Private Sub rb1perso_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb1perso.CheckedChanged
        ' Acts only when checked, because unchecking also raises this event.
        If Me.rb1perso.Checked Then
            OutilsConv.AjouterAntislash(btnDossier.Text)

            If Me.DossierAg5ok(btnDossier.Text) Then
                Me.ActiverDesactiver()
            Else
                ' btnDossier_Click ends with its own ActiverDesactiver call, so both branches
                ' refresh the form.
                Me.btnDossier_Click(Me, New EventArgs)
            End If
        End If

    End Sub

    Private Sub lbUsers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbUsers.SelectedIndexChanged
        ' grp3, and so the import, is enabled only while exactly one user is selected.
        If Me.lbUsers.Items.Count > 0 And Me.lbUsers.SelectedItems.Count = 1 Then
            Me.grp3.Enabled = True
        Else
            Me.grp3.Enabled = False
        End If
    End Sub

End Class
