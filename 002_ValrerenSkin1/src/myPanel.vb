' Panel that draws its own border while the standard BorderStyle is None. It draws a 3D border
' when agBorderStyle3D is not Flat, and a black rounded outline when agRoundCornerRadius is not 0;
' both can appear together. The setters keep a value only while BorderStyle is None and repaint
' immediately.
Imports System.Drawing.Drawing2D

Public Class myPanel
    Inherits System.Windows.Forms.Panel
    Dim m_Mode3dStyle As Windows.Forms.Border3DStyle = Windows.Forms.Border3DStyle.Flat
    Dim m_RoundCornerRadius As Integer = 0

    Private Sub myPanel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' The background is repainted over the whole control rather than e.ClipRectangle, so
        ' borders drawn from p.ClipRectangle follow the full bounds even on a partial redraw.
        Dim r As New Rectangle(0, 0, Width, Height)
        Dim p As New System.Windows.Forms.PaintEventArgs(e.Graphics, r)
        MyBase.OnPaintBackground(p)
        If BorderStyle = System.Windows.Forms.BorderStyle.None And Not (m_Mode3dStyle = Windows.Forms.Border3DStyle.Flat) Then
            ControlPaint.DrawBorder3D(p.Graphics, p.ClipRectangle, m_Mode3dStyle)
        End If
        If BorderStyle = System.Windows.Forms.BorderStyle.None And Not (m_RoundCornerRadius = 0) Then
            Dim pn As New Pen(Color.Black)
            ' Width and height are reduced by one so that the pen's right and bottom edges stay
            ' inside the control.
            DrawRoundRect(p.Graphics, pn, p.ClipRectangle.X, p.ClipRectangle.Y, p.ClipRectangle.Width - 1, p.ClipRectangle.Height - 1, m_RoundCornerRadius)
            pn.Dispose()
        End If

    End Sub

    Public Property agBorderStyle3D() As System.Windows.Forms.Border3DStyle
        Get
            Return m_Mode3dStyle
        End Get
        Set(ByVal Value As System.Windows.Forms.Border3DStyle)
            ' A style is kept only while BorderStyle is None; otherwise it falls back to Flat,
            ' which draws nothing here.
            If BorderStyle = System.Windows.Forms.BorderStyle.None Then
                m_Mode3dStyle = Value
            Else
                m_Mode3dStyle = Windows.Forms.Border3DStyle.Flat
            End If
            Refresh()
        End Set
    End Property
    Public Property agRoundCornerRadius() As Integer
        Get
            Return m_RoundCornerRadius
        End Get
        Set(ByVal Value As Integer)
            ' Same rule as agBorderStyle3D: a radius is kept only while BorderStyle is None,
            ' otherwise it becomes 0, which turns off the outline.
            If BorderStyle = System.Windows.Forms.BorderStyle.None Then
                m_RoundCornerRadius = Value
            Else
                m_RoundCornerRadius = 0
            End If
            Refresh()
        End Set
    End Property
    ''' <summary>
    ''' Traces the outline clockwise from the top-left, with a straight edge followed by a corner
    ''' arc of diameter radius*2 on each side. For x=0, y=0, width=99, height=49 and radius=5, the
    ''' top edge runs from 5 to 89 and the top-right arc's box spans 89 to 99. The path joins each
    ''' edge's end to the next arc's start.
    ''' </summary>
    Private Sub DrawRoundRect(ByVal g As Graphics, ByVal p As Pen, ByVal x As Single, ByVal y As Single, ByVal width As Single, ByVal height As Single, ByVal radius As Single)
        Dim gp As New GraphicsPath()

        gp.AddLine(x + radius, y, x + width - (radius * 2), y)
        gp.AddArc(x + width - (radius * 2), y, radius * 2, radius * 2, 270, 90)
        gp.AddLine(x + width, y + radius, x + width, y + height - (radius * 2))
        gp.AddArc(x + width - (radius * 2), y + height - (radius * 2), radius * 2, radius * 2, 0, 90)
        gp.AddLine(x + width - (radius * 2), y + height, x + radius, y + height)
        gp.AddArc(x, y + height - (radius * 2), radius * 2, radius * 2, 90, 90)
        gp.AddLine(x, y + height - (radius * 2), x, y + radius)
        gp.AddArc(x, y, radius * 2, radius * 2, 180, 90)
        gp.CloseFigure()
        g.DrawPath(p, gp)
        gp.Dispose()
    End Sub
End Class
