' Imports FoxPro DBF tables from a source folder into an existing Access database, for one of
' three modes fixed when the form is built. On load the mode picks the default source and
' destination paths and the table list. The start button checks both locations and asks for
' confirmation, then locks the inputs and runs Reprise. Reprise hands the conversion to
' Kernel.Reprise routines and reports progress through three controls. In user mode it can also
' rebuild per-year archive databases from four-digit subfolders of the source.
Option Strict On
Option Explicit On 

Imports System.IO

Public Class frmChargementFoxpro

    ''' <summary>
    ''' The mode picks the default paths, the table list and whether archive import is offered.
    ''' </summary>
    Public Enum MODE As Integer
        BaseSysteme = 1
        BaseUtilisateur = 2
        BaseTemporaire = 3
    End Enum
    ''' <summary>
    ''' Set only in the constructor and read by Load and the start button, so both use the same
    ''' mode.
    ''' </summary>
    Private m_Mode As MODE
    Public Sub New(ByVal ModeChargement As MODE)

        ' Cet appel est requis par le Concepteur Windows Form.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent()
        m_Mode = ModeChargement
    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' TextBox2 must name an existing Access file, because nothing here creates the main
        ' destination.
        If Not File.Exists(TextBox2.Text) Then
            MsgBox("Fichier " & TextBox2.Text & " introuvable...", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        '
        Dim sFile As String
        ' The file probed is the first name in the table list that Load picked for this mode. This
        ' confirms the source folder holds the set about to be imported.
        If m_Mode = MODE.BaseUtilisateur Then
            sFile = TextBox1.Text & "\agfsys.DBF"
        ElseIf m_Mode = MODE.BaseSysteme Then
            sFile = TextBox1.Text & "\agfuser.DBF"
        Else
            sFile = TextBox1.Text & "\agflsv.DBF"
        End If
        If Not File.Exists(sFile) Then
            MsgBox("Emplacement " & TextBox1.Text & " introuvable...", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Only user mode warns about deleting archives, because the other modes hide and uncheck
        ' the box.
        Dim sMsg As String = CStr(IIf(cbImporterArchives.Checked And m_Mode = MODE.BaseUtilisateur, _
                                      "ATTENTION : toutes les données de la base Access vont être effacées et les bases archives vont être supprimées...", _
                                      "ATTENTION : toutes les données de la base Access vont être effacées..."))
        ' DefaultButton2 makes No the default, so pressing Enter does not wipe the database.
        If MsgBox(sMsg & vbCrLf & vbCrLf & "Voulez-vous continuer ?", _
                    MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2) <> MsgBoxResult.Yes Then
            Exit Sub
        End If
       
        ' Reprise calls DoEvents, so the inputs are locked to stop clicks from restarting the
        ' import or changing the paths it reads.
        Me.Cursor = Cursors.WaitCursor
        TextBox1.Enabled = False
        TextBox2.Enabled = False
        Button1.Enabled = False
        Button2.Enabled = False
        cbImporterArchives.Enabled = False
        Reprise()
        ' The form closes with OK once Reprise returns, and its Boolean result is not checked.
        Me.DialogResult = DialogResult.OK
        Me.Close()
        
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' Each array is the set of tables passed to Foxpro2Access for one mode, and Load assigns one
    ''' of them to tables.
    ''' </summary>
    Private tablesMode1() As String = New String() _
        {"agfsys", "agfadm", "agfamo", "agfbro", "agfecr", "agflex", "agflib", "agfnom", "agfout", _
         "agfpar", "agfplc", "agfprm", "agfrub", "agfrap"}
    Private tablesMode2() As String = New String() _
        {"agfuser"}
    Private tablesMode3() As String = New String() _
    {"agflsv", "aguplc", "agup57", "agup82"}
    Private tables() As String
    Private Sub frmChargementFoxpro_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim ii As Integer = 0
        ii = Asc("C")
        ' Scans drive letters C to Z for a WAG2035 folder named by the user number padded to two
        ' digits. For example, user 3 looks for "C:\WAG2035\03", then "D:\WAG2035\03", and stops
        ' at the first that exists.
        While ii <= Asc("Z")
            Dim sFile As String = Chr(ii) & ":\WAG2035\" & Format(Params.iUtilisateur.Numero, "00")
            If Directory.Exists(sFile) Then
                Exit While
            End If
            ii += 1
        End While
        ' When nothing is found the loop leaves ii one past Z, so C becomes the default drive.
        If ii > Asc("Z") Then
            ii = Asc("C")
        End If
        If m_Mode = MODE.BaseUtilisateur Then
            TextBox1.Text = Chr(ii) & ":\WAG2035\" & Format(Params.iUtilisateur.Numero, "00")
            ' The destination is the archive database or the live one, depending on the user's
            ' archive mode.
            If Params.iUtilisateur.ModeArchive Then
                TextBox2.Text = Params.iUtilisateur.CheminBaseArchive
            Else
                TextBox2.Text = Params.iUtilisateur.CheminBase
            End If
            tables = tablesMode1
            Me.Text = "Debug : Chargement d'une base de données UTILISATEUR Valreren 5.x"
            cbImporterArchives.Visible = True
        ElseIf m_Mode = MODE.BaseSysteme Then
            TextBox1.Text = "C:\WAG2035"
            TextBox2.Text = Params.iSysteme.CheminBase
            tables = tablesMode2
            Me.Text = "Debug : Chargement d'une base de données SYSTEME Valreren 5.x"
            cbImporterArchives.Checked = False
            cbImporterArchives.Visible = False
        Else
            TextBox1.Text = "C:\WAG2035"
            TextBox2.Text = Params.iSysteme.CheminBaseTemp
            tables = tablesMode3
            Me.Text = "Debug : Chargement d'une base de données TEMPORAIRE Valreren 5.x"
            cbImporterArchives.Checked = False
            cbImporterArchives.Visible = False
        End If
    End Sub
    '
    Private Function Reprise() As Boolean
        ' Stays True unless an exception is caught below.
        Reprise = True
        Me.Cursor = Cursors.WaitCursor
        Me.pgb.Visible = True
        Me.pgbl.Visible = True
        Me.pgt.Visible = True
        ' Lets the progress controls paint before the long import runs on the UI thread.
        Application.DoEvents()
        Dim CheminBaseModele As String = Path.GetDirectoryName(TextBox2.Text)
        ' Drops the last two characters of the destination folder, e.g. "D:\Base\01" gives
        ' "D:\Base\valreren.mdb"; this is the model copied into new archive folders.
        CheminBaseModele = Microsoft.VisualBasic.Left(CheminBaseModele, Len(CheminBaseModele) - 2) & "valreren.mdb"
        Try
            '
            Dim dtCharge As Date = Now
            ' The main import of the chosen tables from the source folder into the destination
            ' database.
            Global.Valreren.Kernel.Reprise.Foxpro2Access(TextBox1.Text, tables, TextBox2.Text, True, Me.pgb, Me.pgbl, Me.pgt, False, False)
            Dim Delta As Integer = CInt(DateDiff(DateInterval.Second, dtCharge, Now))
            ' Both steps run on the destination only after the main import has finished. The first
            ' also uses the model database found next to it.
            Global.Valreren.Kernel.Reprise.CompleterAgfpar(CheminBaseModele, TextBox2.Text)
            Global.Valreren.Kernel.Reprise.TraiterImageFond(TextBox2.Text)
            If cbImporterArchives.Checked Then
                ' Every subfolder of the destination's folder that holds an valreren.mdb is deleted;
                ' delete errors are ignored and the folder is left in place.
                For Each sAns As String In Directory.GetDirectories(Path.GetDirectoryName(TextBox2.Text))
                    If File.Exists(sAns & "\valreren.mdb") Then
                        Try
                            Directory.Delete(sAns, True)
                        Catch ex As Exception
                        End Try
                    End If
                Next
                Dim sANSourceF As String = ""
                Dim sANDestF As String = ""

                Dim sANSourceD As String = TextBox1.Text
                Dim sANDestD As String = TextBox2.Text
                ' Each source subfolder that holds agfecr.dbf and is named by four digits is
                ' imported with the same table list into its own database.
                For Each sAn As String In Directory.GetDirectories(sANSourceD)
                    If File.Exists(sAn & "\agfecr.dbf") = True Then
                        ' Only folders named by four digits qualify, e.g. "...\01\1234" imports
                        ' into "<destination folder's parent>\1234\valreren.mdb".
                        If IsNumeric((Microsoft.VisualBasic.Right(sAn, 4))) And (Mid(sAn, Len(sAn) - 4, 1) = "\") Then
                            sANSourceF = sANSourceD & "\" & Microsoft.VisualBasic.Right(sAn, 4) ' répertoire de l'exercice des foxpro
                            sANDestF = Path.GetDirectoryName(sANDestD) & "\" & Microsoft.VisualBasic.Right(sAn, 4) ' sous répertoire créé ou existant du dest en acces
                            '
                            If Not Directory.Exists(sANDestF) Then
                                Directory.CreateDirectory(sANDestF)
                            End If
                            '  
                            sANDestF &= "\valreren.mdb"
                            ' After the deletion above the file is normally gone, so a fresh copy
                            ' of the model is made. If that delete failed, the old file is kept
                            ' and imported into.
                            If Not File.Exists(sANDestF) Then
                                File.Copy(CheminBaseModele, sANDestF, True)
                            End If
                            '
                            TextBox1.Text = sANSourceF
                            TextBox2.Text = sANDestF
                            Application.DoEvents()
                            Global.Valreren.Kernel.Reprise.Foxpro2Access(sANSourceF, tables, sANDestF, True, Me.pgb, Me.pgbl, Me.pgt, False, False)

                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            ' Any failure stops all remaining steps, including any archives not yet imported.
            Outils.AfficherException(ex, "", "")
            Reprise = False
        Finally
            ' Runs on success or failure, so the cursor and progress controls are always restored.
            Me.Cursor = Cursors.Default
            Me.pgb.Visible = False
            Me.pgt.Visible = False
            Me.pgbl.Visible = False
            Application.DoEvents()
        End Try
    End Function

End Class
