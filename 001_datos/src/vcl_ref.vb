' Pairs two Double values, NURE and NULI, and holds no other data.
Partial Public Class vcl_ref
    Public Property NURE() As Double
    Public Property NULI() As Double
End Class
