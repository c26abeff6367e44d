''' <summary>
''' TIPOFORMGENE starts as an empty HashSet, so code can add to it right after construction without
''' a null check.
''' </summary>
Public Class GENECINE

    Public Property NUGE As Integer

    Public Property NOMB As String

    Public Property TIPO As Nullable(Of Short)

    Public Property IdGene As Integer

    Public Overridable Property TIPOFORMGENE As ICollection(Of TIPOFORMGENE) = New HashSet(Of TIPOFORMGENE)
End Class
