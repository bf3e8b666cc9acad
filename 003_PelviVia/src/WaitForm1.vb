''' <summary>
''' Shown while the pattern page loads; the code that shows it closes it.
''' </summary>
Public Class WaitForm1

End Class
