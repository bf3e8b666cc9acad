''' <summary>
''' Declares a public class; this declaration adds no members or behavior.
''' </summary>
Public Class Form1

End Class
