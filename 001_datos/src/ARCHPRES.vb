''' <summary>
''' Has the same members as ALUMNOS except that FEPE is a non-nullable Date, which is Date.MinValue
''' until it is assigned.
''' </summary>
Public Class ARCHPRES
    Inherits Object

    Public Property NULI As Double

    Public Property NUSO As Double

    Public Property CURS As String

    Public Property FEDE As Nullable(Of Date)

    Public Property FEPE As Date

    Public Overridable Property LIBROS As LIBROS

    Public Overridable Property SOCIOS As SOCIOS

End Class
