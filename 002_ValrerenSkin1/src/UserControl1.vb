''' <summary>
''' Declares an empty public class that adds no fields, methods or behaviour.
''' </summary>
Public Class UserControl1

End Class
