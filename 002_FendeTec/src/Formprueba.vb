''' <summary>
''' Declares a class that adds no members or event handlers of its own.
''' </summary>
Public Class Formprueba

End Class
