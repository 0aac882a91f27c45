' Part of the stand-in for Microsoft ReportViewer (Microsoft.Reporting.WinForms): lays out
' and draws the plain page the viewer shows and prints (title, parameters, tables).
Imports System.Drawing

Namespace Microsoft.Reporting.WinForms

    Friend Class PageRapport
        ' Sizes in pixels at 96 dpi; a virtual A4 page.
        Public Const Marge As Integer = 40
        Public Const HauteurA4 As Integer = 1123
        Private Const LargeurA4 As Integer = 794

        Private Shared ReadOnly PoliceTitre As New Font(FontFamily.GenericSansSerif, 14, FontStyle.Bold)
        Private Shared ReadOnly PoliceTexte As New Font(FontFamily.GenericSansSerif, 9)
        Private Shared ReadOnly PoliceEntete As New Font(FontFamily.GenericSansSerif, 8, FontStyle.Bold)
        Private Shared ReadOnly PoliceCellule As New Font(FontFamily.GenericSansSerif, 8)

        Friend Class Ligne
            Public Texte As String
            Public Cellules As String()
            Public Table As TableRapport
            Public Largeurs As Integer()
            Public Police As Font
            Public Couleur As Brush = Brushes.Black
            Public Y As Integer
            Public Hauteur As Integer
        End Class

        Public ReadOnly Lignes As New List(Of Ligne)
        Public Largeur As Integer = LargeurA4
        Public Hauteur As Integer

        Public Sub New(c As ContenuRapport)
            Using bmp As New Bitmap(1, 1), g = Graphics.FromImage(bmp)
                Ajouter(g, New Ligne With {.Texte = c.Titre, .Police = PoliceTitre})
                For Each kv In c.Parametres
                    Ajouter(g, New Ligne With {.Texte = kv.Key & " : " & kv.Value, .Police = PoliceTexte})
                Next
                For Each t In c.Tables
                    Ajouter(g, New Ligne With {.Texte = " ", .Police = PoliceTexte})
                    Dim largeurs(t.Entetes.Length - 1) As Integer
                    For i = 0 To largeurs.Length - 1
                        Dim l = g.MeasureString(t.Entetes(i), PoliceEntete).Width
                        ' Column widths are measured from the header and at most the first 200
                        ' rows. Each width is then held between 30 and 300 pixels, and longer text
                        ' is cut with an ellipsis when drawn.
                        For Each r In t.Lignes.Take(200)
                            l = Math.Max(l, g.MeasureString(If(r(i), ""), PoliceCellule).Width)
                        Next
                        largeurs(i) = CInt(Math.Min(Math.Max(l + 8, 30), 300))
                    Next
                    Largeur = Math.Max(Largeur, largeurs.Sum() + 2 * Marge)
                    Ajouter(g, New Ligne With {.Cellules = t.Entetes, .Table = t, .Largeurs = largeurs, .Police = PoliceEntete})
                    For Each r In t.Lignes
                        Ajouter(g, New Ligne With {.Cellules = r, .Table = t, .Largeurs = largeurs, .Police = PoliceCellule})
                    Next
                Next
            End Using
        End Sub

        ' The page shown when the report cannot be processed, as the real viewer shows the error.
        Public Sub New(ex As Exception)
            Using bmp As New Bitmap(1, 1), g = Graphics.FromImage(bmp)
                Ajouter(g, New Ligne With {.Texte = "Une erreur s'est produite lors du traitement local du rapport.", .Police = PoliceTexte, .Couleur = Brushes.DarkRed})
                Ajouter(g, New Ligne With {.Texte = ex.Message, .Police = PoliceTexte, .Couleur = Brushes.DarkRed})
            End Using
        End Sub

        Private Sub Ajouter(g As Graphics, l As Ligne)
            l.Y = Hauteur
            l.Hauteur = CInt(Math.Ceiling(l.Police.GetHeight(g))) + If(l.Cellules IsNot Nothing, 4, 2)
            Hauteur += l.Hauteur
            Lignes.Add(l)
        End Sub

        ' Draws lines debut to fin - 1, the first one at y0 (page units, margins included by the caller).
        Public Sub Dessiner(g As Graphics, debut As Integer, fin As Integer, x0 As Single, y0 As Single)
            Dim fmt As New StringFormat(StringFormatFlags.NoWrap) With {.Trimming = StringTrimming.EllipsisCharacter}
            Dim largeurTexte = Largeur - 2 * Marge
            For n = debut To fin - 1
                Dim l = Lignes(n)
                Dim y = y0 + l.Y - Lignes(debut).Y
                If l.Cellules Is Nothing Then
                    g.DrawString(l.Texte, l.Police, l.Couleur, New RectangleF(x0, y, largeurTexte, l.Hauteur), fmt)
                    Continue For
                End If
                Dim x = x0
                For i = 0 To l.Cellules.Length - 1
                    Dim rc As New RectangleF(x, y, l.Largeurs(i), l.Hauteur)
                    If l.Police Is PoliceEntete Then g.FillRectangle(Brushes.Gainsboro, rc)
                    g.DrawRectangle(Pens.Gray, rc.X, rc.Y, rc.Width, rc.Height)
                    fmt.Alignment = If(l.Police IsNot PoliceEntete AndAlso l.Table.Droite(i), StringAlignment.Far, StringAlignment.Near)
                    rc.Inflate(-3, -2)
                    g.DrawString(l.Cellules(i), l.Police, l.Couleur, rc, fmt)
                    x += l.Largeurs(i)
                Next
            Next
        End Sub
    End Class

End Namespace
