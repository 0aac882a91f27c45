' Loads type 'A' journal rows for a date range and shows them in a local report, optionally
' sending them straight to the print dialog. It reads rows from the current database's AGFBRO and
' AGFECR tables and from each archived year whose calendar year overlaps the range, leaving out
' act 'REG' and two configured accounts. Loading runs in the constructor, behind a wait window, so
' the counts and the data source are ready before Load sets the report parameters. Rendering is
' cancelled until Load sets m_IsLoaded. After a render completes, the form closes if NoRecord is
' set and otherwise starts the timer, whose ticks retry printing in print mode.
Imports Valreren.Kernel
Imports Valreren.Kernel.OutilsConv

Public Class frmEditionJournalActiviteMedicale
	Private m_ModeImpression As Kernel.OutilsReport.eModeImpression
	Private m_IsLoaded As Boolean = False
	Private m_CallingForm As Form
	''' <summary>
	''' Set by ChargementDonnees when no row matches; RenderingComplete then closes the form.
	''' </summary>
	Public NoRecord As Boolean = False
	Private m_dateDebut As Date
	Private m_datefin As Date
	''' <summary>
	''' Count of every merged row, taken before any grouping; it feeds the NBTOTALACTES parameter.
	''' </summary>
	Private m_nbactes As Integer
	''' <summary>
	''' Number of distinct (DAT, LIB, REF) triples, counted in ChargementDonnees.
	''' </summary>
	Private m_nbpatients As Integer
	Private m_sansdetail As Boolean
	Private m_ordredetri As String
#Region "Constructeur"
	Public Sub New(ByVal ModeImpression As Kernel.OutilsReport.eModeImpression,
		           ByVal CallingForm As Form,
		           ByVal DateDebut As Date,
		           ByVal DateFin As Date,
				   ByVal sansdetail As Boolean,
			       Optional ByVal OrdreDeTri As String = "")
		MyBase.New()
		InitializeComponent()
		m_ModeImpression = ModeImpression
		m_CallingForm = CallingForm
		m_dateDebut = DateDebut
		m_datefin = DateFin
		m_sansdetail = sansdetail
		m_ordredetri = OrdreDeTri
		Dim Frm As Form = Kernel.OutilsEcran.OuvrirFenetreAttente(Kernel.Ressources.LireChaine("Msg000019", False), "")
		ChargementDonnees()
		Kernel.OutilsEcran.FermerFenetreAttente(Frm)
	End Sub
#End Region
#Region "Evènements"
	Private Sub frmEditionJournalActiviteMedicale_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' With -1, CancelRendering waits without a time limit for any rendering in progress to
		' stop before the viewer settings are saved.
		ReportViewer1.CancelRendering(-1)
		Kernel.OutilsReport.EnregistrerParametresReportviewer(ReportViewer1)
	End Sub
	Private Sub rptjournalactivitemedicale_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
		Kernel.OutilsReport.InitialiserFenetreReport(Me, ReportViewer1)
		' Pressing Esc triggers Button1, which cancels rendering and closes the form.
		Me.CancelButton = Button1
		InitialiserReportViewer()
		' Set before RefreshReport so that RenderingBegin lets this render through; earlier render
		' attempts are cancelled.
		m_IsLoaded = True
		Me.ReportViewer1.RefreshReport()
	End Sub
	Private Sub InitialiserReportViewer()
		' The array has eight slots, 0 to 7. This method fills slots 3 to 7 after
		' ChargerParametresStandard, and SetParameters receives the whole array.
		Dim arParams(7) As Microsoft.Reporting.WinForms.ReportParameter
		Kernel.OutilsReport.InitialiserReportViewer(ReportViewer1)
		Kernel.OutilsReport.ChargerParametresStandard(arParams)
		'Titre
		Dim Titre As String = Kernel.Ressources.LireChaine("rptTitre00020", False)
		arParams(3) = New Microsoft.Reporting.WinForms.ReportParameter("TITRE", Titre)
		'Sous titre
		Dim soustitre As String = ""
		' A range uses rptLib00005, with %1 and %2 as dd/MM/yyyy dates. A single day uses
		' rptLib00031, with %1 as the day, the full month name and the year.
		If m_dateDebut <> m_datefin Then
			soustitre = Kernel.Ressources.LireChaine("rptLib00005", False)
			soustitre = soustitre.Replace("%1", Format(m_dateDebut, "dd/MM/yyyy"))
			soustitre = soustitre.Replace("%2", Format(m_datefin, "dd/MM/yyyy"))
		Else
			soustitre = Kernel.Ressources.LireChaine("rptLib00031", False)
			soustitre = soustitre.Replace("%1", Format(m_dateDebut, "dd MMMM yyyy"))
		End If
		arParams(4) = New Microsoft.Reporting.WinForms.ReportParameter("TITRE2", soustitre)
		arParams(5) = New Microsoft.Reporting.WinForms.ReportParameter("SANSDETAIL", CStr(m_sansdetail))
		' "###0" formats without digit grouping, so 1234 becomes "1234".
		arParams(6) = New Microsoft.Reporting.WinForms.ReportParameter("NBTOTALACTES", Format(m_nbactes, "###0"))
		arParams(7) = New Microsoft.Reporting.WinForms.ReportParameter("NBPATIENTS", CStr(m_nbpatients))
		Me.ReportViewer1.LocalReport.SetParameters(arParams)
	End Sub
	Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
		ReportViewer1.CancelRendering(-1)
		Me.Close()
	End Sub
	Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
		' Outside print mode, ticks do nothing.
		If m_ModeImpression = Kernel.OutilsReport.eModeImpression.Impression Then
			' Open print dialog
			Try
				' The timer is stopped first so later ticks cannot open a second print dialog.
				Timer1.Enabled = False
				ReportViewer1.PrintDialog()
				' The form closes after the dialog whatever the user chose.
				Me.Close()
			Catch ex As InvalidOperationException
				' The viewer throws this while it is still rendering; the next tick tries again.
				Timer1.Enabled = True
			Catch ex As Exception
				' Any other error is shown, and the form closes, so no retry takes place.
				Outils.AfficherException(ex, "", "")
				Me.Close()
			End Try
		End If
	End Sub
	Private Sub ReportViewer1_RenderingBegin(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ReportViewer1.RenderingBegin
		e.Cancel = (Not m_IsLoaded)
	End Sub
	Private Sub ReportViewer1_RenderingComplete(ByVal sender As Object, ByVal e As Microsoft.Reporting.WinForms.RenderingCompleteEventArgs) Handles ReportViewer1.RenderingComplete
		' With no data, the form closes before the timer can start.
		If (Me.NoRecord) Then
			Me.Close()
			Return
		End If
		If m_IsLoaded = True Then
			Timer1.Enabled = True
		End If
	End Sub
#End Region
#Region "Méthodes"
	Private Sub AjouterParametresComptes(ByVal Commande As OleDb.OleDbCommand)
		' OleDb binds "?" placeholders by position, so @Apport fills the first CPT test and
		' @Retrait the second; the order of these two calls matters. Appending "" turns Nothing
		' into an empty string.
		Commande.Parameters.AddWithValue("@Apport", Params.iCompta.DefVirInterneApport & "")
		Commande.Parameters.AddWithValue("@Retrait", Params.iCompta.DefVirInterneRetrait & "")
	End Sub
	Private Sub ChargementDonnees()
		Dim larequete As String
		' Only the two accounts are parameters; the dates are written into the SQL text through
		' Date2DateSQL.
		larequete = "SELECT * from AGFBRO" _
		  & " where TYP = 'A'" _
		  & " and ACT <> 'REG'" _
		  & " and CPT <> ?" _
		  & " and CPT <> ?" _
          & " and DAT >= " & Date2DateSQL(m_dateDebut) _
          & " and DAT <= " & Date2DateSQL(m_datefin) _
          & " order by DAT,ID"

		Dim ExercicesDA As New OleDb.OleDbDataAdapter(larequete, Params.iUtilisateur.Base)
		AjouterParametresComptes(ExercicesDA.SelectCommand)
		Dim dts As New DataTable
		ExercicesDA.Fill(dts)
		' ajout de la colonne identifiant validé ou non 
		Dim column As System.Data.DataColumn
		Dim row As DataRow
		column = New DataColumn
		With column
			.DataType = System.Type.GetType("System.String")
			.ColumnName = "VAL"
			.Unique = False
		End With
		' Gives dts a VAL column for the merged rows' VAL values; AGFBRO rows keep DBNull there.
		dts.Columns.Add(column)

		' larequete now holds the AGFECR query, which the archive loop below reuses against each
		' archive database.
		larequete = "SELECT * from AGFECR" _
		 & " where TYP = 'A'" _
         & " and ACT <> 'REG'" _
		 & " and CPT <> ?" _
		 & " and CPT <> ?" _
		 & " and DAT >= " & Date2DateSQL(m_dateDebut) _
         & " and DAT <= " & Date2DateSQL(m_datefin) _
		 & " order by DAT,ID"
		ExercicesDA = New OleDb.OleDbDataAdapter(larequete, Params.iUtilisateur.Base)
		AjouterParametresComptes(ExercicesDA.SelectCommand)
		Dim ExercicesDT As New DataTable
		ExercicesDA.Fill(ExercicesDT)
		If ExercicesDT.Rows.Count = 0 Then
		Else
			column = Nothing
			column = New DataColumn
			With column
				.DataType = System.Type.GetType("System.String")
				.ColumnName = "VAL"
				.Unique = False
			End With
			ExercicesDT.Columns.Add(column)
            ' Marks current-year AGFECR rows with the validation character.
            For Each row In ExercicesDT.Rows : row.Item("VAL") = Params.iCompta.CaractereValidation : Next
			' Merge adds these rows to dts, matching columns by name.
			dts.Merge(ExercicesDT)
		End If
		'Charger les archives
		Dim Exercice As String
		For i As Integer = 0 To Params.iUtilisateur.ExercicesArchives.Count - 1
            Exercice = Params.iUtilisateur.ExercicesArchives.Item(i).ToString
            ' Skips a year whose whole calendar year lies outside the range. For a range inside
            ' year Y, archive year Y-1 is skipped because 31/12 of Y-1 falls before the start
            ' date.
            If CDate("31/12/" & Exercice) < m_dateDebut Or CDate("01/01/" & Exercice) > m_datefin Then Continue For
            ' Each archived year is read from valreren.mdb in a subfolder named after the year,
            ' under the user folder.
            Dim ConnexionAR As New OleDb.OleDbConnection(Params.iSysteme.Connexion & Params.iUtilisateur.DossierUtilisateur & "\" & Exercice & "\valreren.mdb")
            ConnexionAR.Open()
            Dim ExercicesArchivesDA As New OleDb.OleDbDataAdapter(larequete, ConnexionAR)
            AjouterParametresComptes(ExercicesArchivesDA.SelectCommand)
            Dim ExercicesArchivesDT As New DataTable
            ExercicesArchivesDA.Fill(ExercicesArchivesDT)
            If ExercicesArchivesDT.Rows.Count = 0 Then
            Else
                column = Nothing
                column = New DataColumn
                With column
                    .DataType = System.Type.GetType("System.String")
                    .ColumnName = "VAL"
                    .Unique = False
                End With
                ExercicesArchivesDT.Columns.Add(column)
                ' Archived rows are marked with the archive character, so VAL tells apart current,
                ' validated and archived rows.
                For Each row In ExercicesArchivesDT.Rows : row.Item("VAL") = Params.iCompta.CaractereArchivage : Next
                dts.Merge(ExercicesArchivesDT)
            End If
            ' The connection is closed only once Fill has succeeded.
            ConnexionAR.Close()
        Next
		If dts.Rows.Count = 0 Then
			'Si pas de donnée alors ABORT
            Kernel.OutilsEcran.MessageErreur("MsgAttention", "ErrRptNoRecord", "", "", Nothing, Nothing)
			NoRecord = True
		Else
			' conversion en euros
			m_nbactes = dts.Rows.Count
			Dim ColMontant As Integer() = {4, 10}
            ' Converts the columns whose positions are listed in ColMontant, in place in dts.
            Kernel.OutilsBD.ConvertirEnEuros(dts, 19, ColMontant)

			' Sorting by DAT, LIB and REF puts equal triples next to each other, so the loop
			' counts a patient at each change. For example, rows (d,A,1), (d,A,1) and (d,B,2)
			' count 2.
			Dim dv As New DataView(dts, "", "DAT, LIB, REF", DataViewRowState.CurrentRows)
			Dim libelleprec As String = ""
			' The 1900 start value makes the first row count as a new patient unless its date,
			' label and reference all match the start values.
			Dim datePrec As Date = CDate("01/01/1900")
			Dim refprec As String = ""
			m_nbpatients = 0
			For Each row In dv.ToTable.Rows
                If row("DAT") = datePrec And row("LIB") = libelleprec And row("REF") = refprec Then
                Else
                    m_nbpatients = m_nbpatients + 1
                    datePrec = row("DAT")
                    libelleprec = row("LIB")
                    refprec = row("REF")
                End If
            Next
            ' The custom sort is applied after counting, so it changes only the order the report
            ' receives.
            If m_ordredetri <> "" Then
                dv.Sort = m_ordredetri
            End If
            Dim ReportDataSource1 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource("dtsJournalActiviteMedicale_DONNEES", dv)
            ' Clearing first leaves this view as the only source; its name must match the dataset
            ' name that the report expects.
            Me.ReportViewer1.LocalReport.DataSources.Clear()
            Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource1)
        End If
	End Sub
#End Region
End Class
