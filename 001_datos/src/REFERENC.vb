''' <summary>
''' Holds a Double, a String and a LIBROS set that the constructor creates empty.
''' </summary>
Public Class REFERENC
    Public Sub New()
        Me.LIBROS = New HashSet(Of LIBROS)
    End Sub

    Public Property NURE As Double
    Public Property REFE As String

    Public Overridable Property LIBROS() As ICollection(Of LIBROS)
End Class
