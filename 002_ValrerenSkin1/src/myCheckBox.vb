''' <summary>
''' A CheckBox subclass that adds no members of its own.
''' </summary>
Public Class myCheckBox
    Inherits CheckBox
End Class
