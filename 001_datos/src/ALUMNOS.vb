''' <summary>
''' Holds the Double numbers NULI and NUSO, a CURS string, the optional dates FEDE and FEPE, and
''' overridable LIBROS and SOCIOS references.
''' </summary>
Public Class ALUMNOS
    Inherits Object

    Public Property NULI As Double

    Public Property NUSO As Double

    Public Property CURS As String

    Public Property FEDE As Nullable(Of Date)

    Public Property FEPE As Nullable(Of Date)

    Public Overridable Property LIBROS As LIBROS

    Public Overridable Property SOCIOS As SOCIOS

End Class
