' Stand-in for Microsoft.Reporting.WinForms.ReportViewer (Microsoft ReportViewer control): renders
' its LocalReport plainly on a scrollable page, zooms it and prints it through System.Drawing.Printing.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms

Namespace Microsoft.Reporting.WinForms

    Public Class ReportViewer
        Inherits UserControl

        Public Event RenderingBegin As CancelEventHandler
        Public Event RenderingComplete(sender As Object, e As RenderingCompleteEventArgs)

        Public ReadOnly Property LocalReport As New LocalReport
        ''' <summary>
        ''' ShowBackButton, ShowDocumentMapButton and ShowProgress are only stored here: this stub
        ''' draws no toolbar or progress indicator, whereas the real viewer shows or hides those
        ''' elements according to them.
        ''' </summary>
        Public Property ShowBackButton As Boolean = True
        Public Property ShowDocumentMapButton As Boolean = True
        Public Property ShowProgress As Boolean = True

        Private m_ZoomMode As ZoomMode = ZoomMode.Percent
        Private m_ZoomPercent As Integer = 100
        Private m_DisplayMode As DisplayMode = DisplayMode.Normal
        Private m_EnAttente As Boolean
        Private m_Annule As Boolean
        Private m_Page As PageRapport
        Private m_Echelle As Single = 1
        Private ReadOnly m_Zone As New Panel With {.Dock = DockStyle.Fill, .AutoScroll = True, .BackColor = SystemColors.AppWorkspace}
        Private ReadOnly m_Feuille As New Feuille With {.BackColor = Color.White, .Location = New Point(10, 10)}

        ' A double-buffered control the page is painted on.
        Private Class Feuille
            Inherits Control
            Public Sub New()
                DoubleBuffered = True
                SetStyle(ControlStyles.ResizeRedraw, True)
            End Sub
        End Class

        Public Sub New()
            m_Zone.Controls.Add(m_Feuille)
            Controls.Add(m_Zone)
            AddHandler m_Feuille.Paint, AddressOf Feuille_Paint
            AddHandler m_Zone.Resize, Sub() MettreAEchelle()
        End Sub

        Public Property ZoomMode As ZoomMode
            Get
                Return m_ZoomMode
            End Get
            Set(value As ZoomMode)
                m_ZoomMode = value
                MettreAEchelle()
            End Set
        End Property

        Public Property ZoomPercent As Integer
            Get
                Return m_ZoomPercent
            End Get
            Set(value As Integer)
                m_ZoomPercent = Math.Max(10, value)
                MettreAEchelle()
            End Set
        End Property

        Public Sub SetDisplayMode(mode As DisplayMode)
            ' The mode is only stored and nothing reads it, so the page looks the same in either
            ' mode, unlike the real viewer, which switches to a print-layout view.
            m_DisplayMode = mode
        End Sub

        ' Renders after the current message (as the real viewer renders in the background), so
        ' RenderingComplete comes once the caller's Load has returned.
        Public Sub RefreshReport()
            m_Annule = False
            If IsHandleCreated Then
                BeginInvoke(New MethodInvoker(AddressOf Rendre))
            Else
                m_EnAttente = True
            End If
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            If m_EnAttente Then
                m_EnAttente = False
                BeginInvoke(New MethodInvoker(AddressOf Rendre))
            End If
        End Sub

        Public Sub CancelRendering(millisecondsTimeout As Integer)
            ' The timeout argument is ignored and the call returns at once after setting the
            ' flags, whereas the real viewer waits up to that many milliseconds for rendering to
            ' stop.
            m_Annule = True
            m_EnAttente = False
        End Sub

        Private Sub Rendre()
            If m_Annule OrElse IsDisposed Then Return
            Dim e As New CancelEventArgs
            RaiseEvent RenderingBegin(Me, e)
            If e.Cancel OrElse m_Annule Then Return
            m_Page = Construire()
            MettreAEchelle()
            m_Feuille.Invalidate()
            ' The event arguments carry nothing here: a report that fails to build is drawn as a
            ' page by Construire, while the real RenderingCompleteEventArgs passes such a failure
            ' in its Exception property.
            RaiseEvent RenderingComplete(Me, New RenderingCompleteEventArgs)
        End Sub

        Private Function Construire() As PageRapport
            Try
                Return New PageRapport(LocalReport.Contenu())
            Catch ex As Exception
                Return New PageRapport(ex)
            End Try
        End Function

        Private Sub MettreAEchelle()
            If m_Page Is Nothing Then
                m_Feuille.Visible = False
                Return
            End If
            Dim w = Math.Max(m_Zone.ClientSize.Width - 20, 50), h = Math.Max(m_Zone.ClientSize.Height - 20, 50)
            Select Case m_ZoomMode
                Case ZoomMode.PageWidth : m_Echelle = CSng(w / m_Page.Largeur)
                Case ZoomMode.FullPage : m_Echelle = CSng(Math.Min(w / m_Page.Largeur, h / PageRapport.HauteurA4))
                Case Else : m_Echelle = m_ZoomPercent / 100.0F
            End Select
            Dim hauteur = Math.Max(PageRapport.HauteurA4, m_Page.Hauteur + 2 * PageRapport.Marge)
            m_Feuille.Location = New Point(10 + m_Zone.AutoScrollPosition.X, 10 + m_Zone.AutoScrollPosition.Y)
            m_Feuille.Size = New Size(CInt(m_Page.Largeur * m_Echelle), CInt(hauteur * m_Echelle))
            m_Feuille.Visible = True
            m_Feuille.Invalidate()
        End Sub

        Private Sub Feuille_Paint(sender As Object, e As PaintEventArgs)
            If m_Page Is Nothing Then Return
            e.Graphics.ScaleTransform(m_Echelle, m_Echelle)
            m_Page.Dessiner(e.Graphics, 0, m_Page.Lignes.Count, PageRapport.Marge, PageRapport.Marge)
        End Sub

        ' Shows the framework's print dialog and prints the page; never throws (the forms retry
        ' on an exception), a failure is told in a message.
        Public Function PrintDialog() As DialogResult
            Try
                If m_Page Is Nothing Then m_Page = Construire()
                If PrinterSettings.InstalledPrinters.Count = 0 Then
                    MessageBox.Show(Me, "Aucune imprimante n'est installée.", "Impression", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return DialogResult.Abort
                End If
                Using doc As New PrintDocument, dlg As New System.Windows.Forms.PrintDialog
                    Dim suivante = 0
                    doc.DocumentName = If(LocalReport.ReportEmbeddedResource, "")
                    AddHandler doc.BeginPrint, Sub() suivante = 0
                    AddHandler doc.PrintPage, Sub(s, e) suivante = ImprimerPage(e, suivante)
                    dlg.Document = doc
                    dlg.UseEXDialog = True
                    Dim r = dlg.ShowDialog(Me)
                    If r = DialogResult.OK Then doc.Print()
                    Return r
                End Using
            Catch ex As Exception
                MessageBox.Show(Me, "Impression impossible : " & ex.Message, "Impression", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return DialogResult.Abort
            End Try
        End Function

        ' Prints the lines that fit on the page from debut; returns the next line to print.
        Private Function ImprimerPage(e As PrintPageEventArgs, debut As Integer) As Integer
            Dim zone = e.MarginBounds
            ' Page units are 1/100 inch, the layout is in 1/96 inch; shrink a page wider than the paper.
            Dim echelle = Math.Min(100.0F / 96.0F, CSng(zone.Width / (m_Page.Largeur - 2 * PageRapport.Marge)))
            Dim fin = debut, h = 0
            Do While fin < m_Page.Lignes.Count AndAlso (fin = debut OrElse (h + m_Page.Lignes(fin).Hauteur) * echelle <= zone.Height)
                h += m_Page.Lignes(fin).Hauteur
                fin += 1
            Loop
            e.Graphics.TranslateTransform(zone.Left, zone.Top)
            e.Graphics.ScaleTransform(echelle, echelle)
            m_Page.Dessiner(e.Graphics, debut, fin, 0, 0)
            e.HasMorePages = fin < m_Page.Lignes.Count
            Return fin
        End Function
    End Class

End Namespace
