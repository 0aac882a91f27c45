' Context menu that turns preview and print requests into calls on an associated ctrlPreviewPrint.
' Each item's click goes to Preview or Print, which call agRaisePreview or agRaisePrint on
' agControleAssocie. The owner must set that field before the items do anything. The menu is never
' displayed, because its Opening event is always cancelled.
Imports System.ComponentModel
Public Class mnuPreviewPrint
    Inherits ContextMenuStrip
    ''' <summary>
    ''' Cette variable est principalements utilisée pour le menu contextuel de la grille
    ''' Tous les autres menus sont liés via un handles
    ''' </summary>
    ''' <remarks></remarks>
    Public agControleAssocie As ctrlPreviewPrint = Nothing
    Public Sub New()
        ''Généralise
        Dim itmctlPreview As New ToolStripMenuItem
        Dim itmctlPreview2 As New ToolStripMenuItem
        Dim itmctlPrinter As New ToolStripMenuItem
        Dim itmctlPrinter2 As New ToolStripMenuItem
        With itmctlPreview
            .Text = "Prévisualisation 1"
            .ShortcutKeys = Keys.Control Or Keys.P
            AddHandler .Click, AddressOf Me.Preview
        End With
        With itmctlPreview2
            .Text = "Prévisualisation 2"
            .ShortcutKeys = Keys.F6
            AddHandler .Click, AddressOf Me.Preview
        End With
        With itmctlPrinter
            .Text = "Impression 1"
            .ShortcutKeys = Keys.Control Or Keys.I
            AddHandler .Click, AddressOf Me.Print
        End With
        With itmctlPrinter2
            .Text = "Impression 2"
            .ShortcutKeys = Keys.F7
            AddHandler .Click, AddressOf Me.Print
        End With
        With Items
            .Add(itmctlPreview)
            .Add(itmctlPreview2)
            .Add(itmctlPrinter)
            .Add(itmctlPrinter2)
        End With
    End Sub
    ''' <summary>
    ''' Every Opening is cancelled, so the items are reached only through their click events, such
    ''' as their shortcut keys.
    ''' </summary>
    Private Sub mnuPreviewPrint_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Opening
        e.Cancel = True
    End Sub
    ''' <summary>
    ''' Shared by both preview items. While agControleAssocie is Nothing, clicks are silently
    ''' ignored.
    ''' </summary>
    Private Sub Preview(ByVal sender As Object, ByVal e As EventArgs)
        If agControleAssocie IsNot Nothing Then
            agControleAssocie.agRaisePreview()
        End If
    End Sub
    ''' <summary>
    ''' Same guard as Preview, forwarding to agRaisePrint for both print items.
    ''' </summary>
    Private Sub Print(ByVal sender As Object, ByVal e As EventArgs)
        If agControleAssocie IsNot Nothing Then
            agControleAssocie.agRaisePrint()
        End If

    End Sub
End Class
