' Holds one result row with Double NULI and NUSO, a nullable SOLI date, a non-nullable USARE
' Boolean, and twelve String columns running from AUTO through PAR2.
Partial Public Class spreclamacion_Result
    Public Property NULI() As Double
    Public Property AUTO() As String
    Public Property AUT1() As String
    Public Property TITU() As String
    Public Property TIT1() As String
    Public Property CURS() As String
    Public Property APEL() As String
    Public Property SOLI() As Date?
    Public Property NOMB() As String
    Public Property NUSO() As Double
    Public Property DIRE() As String
    Public Property CODI() As String
    Public Property VALO() As String
    Public Property PAR1() As String
    Public Property PAR2() As String
    Public Property USARE() As Boolean
End Class
