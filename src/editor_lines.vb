''' <summary>
''' Declares a public class that holds no members of its own.
''' </summary>
Public Class editor_lines

End Class
