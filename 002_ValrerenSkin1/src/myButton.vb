''' <summary>
''' Button that reports the Up and Down arrows as input keys, so they reach its key events instead
''' of moving focus.
''' </summary>
Public Class myButton
    Inherits Button


    Protected Overrides Function IsInputKey(ByVal keydata As System.Windows.Forms.Keys) As Boolean
        Select Case keydata
            Case Keys.Up
                Return True
            Case Keys.Down
                Return True
        End Select
        Return MyBase.IsInputKey(keydata)
    End Function
End Class
