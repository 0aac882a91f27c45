' Form template with a tooltip toggle button and a help button kept near its right edge.
' InitialiserModele supplies the help provider and an optional tab control and grid. Load then
' reads the stored tooltip setting into AgTooltipActif, whose setter passes it to the button
' image, ToolTipModele, the tab control, the grid and agTooltipActivationChange listeners. Mouse
' moves record the focused control so that btnAide can open the help index on that control's
' keyword, or on the form's keyword instead.
Imports Valreren.Kernel

Public Class modTooltipAide
    Private m_HelpProvider As System.Windows.Forms.HelpProvider
    Private m_HelpActiveControl As Control
    Private m_HelpActiveForm As Form
    Private m_iPosition As Point
    Private m_AgTooltipActif As Boolean
    Private m_AgTabControl As TabControl
    Private m_AgDataGridView As DataGridView

    Public Event agTooltipActivationChange(ByVal Etat As Boolean)

    ''' <summary>
    ''' Setting this is the one place where the tooltip state is applied. The grid's own cell
    ''' tooltips are off while the template tooltips are on, and on while they are off.
    ''' </summary>
    Private Property AgTooltipActif() As Boolean
        Get
            Return m_AgTooltipActif
        End Get
        Set(ByVal Value As Boolean)
            m_AgTooltipActif = Value
            If m_AgTooltipActif Then
                btnTooltip.Image = ImageList1.Images(1)
            Else
                btnTooltip.Image = ImageList1.Images(0)
            End If
            ToolTipModele.Active = m_AgTooltipActif
            RaiseEvent agTooltipActivationChange(m_AgTooltipActif)
            If Not m_AgTabControl Is Nothing Then
                m_AgTabControl.ShowToolTips = m_AgTooltipActif
            End If
            If Not m_AgDataGridView Is Nothing Then
                If m_AgTooltipActif Then
                    m_AgDataGridView.ShowCellToolTips = False
                Else
                    m_AgDataGridView.ShowCellToolTips = True
                End If

            End If
        End Set
    End Property

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Remembers the focused control but skips btnAide, so that clicking help does not make the
    ''' help button its own target.
    ''' </summary>
    Private Sub modTooltipAide_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        m_HelpActiveForm = CType(sender, Form)
        If Not m_HelpActiveForm.ActiveControl Is Nothing Then
            If m_HelpActiveForm.ActiveControl.Name = "btnAide" Then
            Else
                m_HelpActiveControl = m_HelpActiveForm.ActiveControl
            End If
        End If
    End Sub
    ''' <summary>
    ''' Keeps both buttons at fixed offsets from the right edge. On a form 400 pixels wide,
    ''' btnTooltip sits at 328 and btnAide at 360.
    ''' </summary>
    Private Sub frmModeleTooltipAide_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        btnTooltip.Left = Me.Width - 72
        btnAide.Left = Me.Width - 40
    End Sub

    Private Sub btnTooltip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTooltip.Click
        If AgTooltipActif Then
            AgTooltipActif = False
        Else
            AgTooltipActif = True
        End If
        ' Writes the new state back to the shared screen setting, which Load reads the next time
        ' such a form opens.
        Valreren.Kernel.Params.iEcran.ToolTips = AgTooltipActif
    End Sub


    Private Sub btnAide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAide.Click
        If Not m_HelpActiveControl Is Nothing Then
            Try
                If Not m_HelpActiveControl Is Nothing Then
                    ' If the control has no keyword, the index opens on the form's keyword.
                    ' Otherwise it uses the control's keyword and gives focus back to that
                    ' control.
                    If m_HelpProvider.GetHelpKeyword(m_HelpActiveControl) = "" Then
                        Help.ShowHelp(m_HelpActiveForm, m_HelpProvider.HelpNamespace, HelpNavigator.KeywordIndex, m_HelpProvider.GetHelpKeyword(m_HelpActiveForm))
                    Else
                        Help.ShowHelp(m_HelpActiveControl, m_HelpProvider.HelpNamespace, HelpNavigator.KeywordIndex, m_HelpProvider.GetHelpKeyword(m_HelpActiveControl))
                        m_HelpActiveForm.ActiveControl = m_HelpActiveControl
                    End If
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' tc and dg are only updated when AgTooltipActif is next set, so calling this before Load gets
    ''' them synced at once. h receives the system help file as its namespace.
    ''' </summary>
    Public Sub InitialiserModele(ByVal t As ToolTip, ByRef h As System.Windows.Forms.HelpProvider, Optional ByVal TabStopSurBoutons As Boolean = False, Optional ByRef tc As TabControl = Nothing, Optional ByRef dg As DataGridView = Nothing)
        OutilsEcran.ChangerLookTooltip(t)
        m_HelpProvider = h
        h.HelpNamespace = Params.iSysteme.FichierAide
        m_AgTabControl = tc
        m_AgDataGridView = dg
        btnAide.TabStop = TabStopSurBoutons
        btnTooltip.TabStop = TabStopSurBoutons
    End Sub
    ''' <summary>
    ''' m_iPosition is saved on every paint and restored on every move, and errors during the
    ''' restore are ignored.
    ''' </summary>
    Private Sub modTooltipAide_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        OutilsEcran.SauverPositionInitiale(Me, m_iPosition)
    End Sub
    Private Sub frmModeleTooltipAide_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Move
        Try
            OutilsEcran.RestaurerPositionInitiale(Me, m_iPosition)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub modTooltipAide_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        OutilsEcran.ChangerLookTooltip(ToolTipModele)
        AgTooltipActif = Valreren.Kernel.Params.iEcran.ToolTips
    End Sub
End Class
