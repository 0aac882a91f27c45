''' <summary>
''' A RadioButton subclass that adds no members of its own.
''' </summary>
Public Class myRadioButton
    Inherits RadioButton
End Class
