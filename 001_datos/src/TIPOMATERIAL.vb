' The constructor fills both collections with empty HashSets, so TIPOFORMGENE or LIBROS items can
' be added at once without a null check; DIASPRESTAMO is nullable and may stay Nothing.
Partial Public Class TIPOMATERIAL
    Public Sub New()

        Me.TIPOFORMGENE = New HashSet(Of TIPOFORMGENE)()
        Me.LIBROS = New HashSet(Of LIBROS)()
    End Sub

    Public Property TIPO() As Short
    Public Property NOMB() As String
    Public Property DIASPRESTAMO() As Nullable(Of Short)

    Public Overridable Property TIPOFORMGENE() As ICollection(Of TIPOFORMGENE)
    Public Overridable Property LIBROS() As ICollection(Of LIBROS)
End Class
