''' <summary>
''' Holds a CONTMEMO text for a Double NULI, plus an overridable LIBROS reference.
''' </summary>
Public Class CONTENIDO
    Inherits Object

    Public Property NULI As Double

    Public Property CONTMEMO As String

    Public Overridable Property LIBROS As LIBROS
End Class
