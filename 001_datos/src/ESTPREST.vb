''' <summary>
''' Flat record that repeats NULI, AUTO and TITU from ADAPTACIONES and NUSO and CURS from ALUMNOS,
''' adding more strings, an optional SOLI date, and overridable LIBROS and SOCIOS references.
''' </summary>
Public Class ESTPREST
    Inherits Object

    Public Property NULI As Double

    Public Property AUTO As String

    Public Property AUT1 As String

    Public Property TITU As String

    Public Property TIT1 As String

    Public Property CURS As String

    Public Property APEL As String

    Public Property SOLI As Nullable(Of Date)

    Public Property NOMB As String

    Public Property NUSO As Double

    Public Property DIRE As String

    Public Property CODI As String

    Public Property VALO As String

    Public Property PAR1 As String

    Public Property PAR2 As String

    ''' <summary>
    ''' A Boolean that is False until it is set.
    ''' </summary>
    Public Property USARE As Boolean

    Public Overridable Property LIBROS As LIBROS

    Public Overridable Property SOCIOS As SOCIOS
End Class
