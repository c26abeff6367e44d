''' <summary>
''' Holds a Double NULI, the strings AUTO and TITU, and an overridable LIBROS reference.
''' </summary>
Public Class ADAPTACIONES
    Inherits Object

    Public Property NULI As Double

    Public Property AUTO As String

    Public Property TITU As String

    Public Overridable Property LIBROS As LIBROS
End Class
