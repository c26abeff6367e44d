' Links a Double NULI to its CONTMEMO text and has no behaviour of its own.
Partial Public Class VCONTENIDO
    Public Property NULI() As Double
    Public Property CONTMEMO() As String
End Class
