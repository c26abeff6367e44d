''' <summary>
''' Plain settable record with no behavior; Padre is the only numeric field that may hold Nothing.
''' </summary>
Public Class Menu
    Public Property Idmenu As Integer
    Public Property Padre As Nullable(Of Integer)
    Public Property Nombre As String
    Public Property [Alias] As String
    Public Property Nivel As Short
    Public Property Tipo As String

End Class
