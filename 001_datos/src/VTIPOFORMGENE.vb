' Uses the same TIPO, NUFO and NUGE key types as TIPOFORMGENE and adds three String columns.
Partial Public Class VTIPOFORMGENE
    Public Property TIPO() As Short
    Public Property NOMBTIPO() As String
    Public Property NUFO() As Short
    Public Property NOMBFORM() As String
    Public Property NUGE() As Integer
    Public Property NOMB() As String

End Class
