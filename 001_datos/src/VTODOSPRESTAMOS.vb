' Flat row mixing Double NULI and NUSO with text columns and three nullable dates, FEDE, FEPE and
' NCTO; TIPO is a nullable Short, so a row may lack it, and estatus is free String text.
Partial Public Class Vtodosprestamos
    Public Property NULI() As Double
    Public Property TIPO() As Nullable(Of Short)
    Public Property TITU() As String
    Public Property CURS() As String
    Public Property FEDE() As Nullable(Of Date)
    Public Property FEPE() As Nullable(Of Date)
    Public Property NUSO() As Double
    Public Property nombre() As String
    Public Property VARO() As String
    Public Property ADUL() As String
    Public Property NCTO() As Nullable(Of Date)
    Public Property NUCO() As String
    Public Property estatus() As String
End Class
