''' <summary>
''' Not Partial, unlike the other types here; holds Integer NUGE and IdGene, NOMB text and a
''' nullable TIPO.
''' </summary>
Public Class VGenecine

    Property NUGE As Integer

    Property NOMB As String

    Property TIPO As Nullable(Of Short)

    Public Property IdGene() As Integer


End Class
