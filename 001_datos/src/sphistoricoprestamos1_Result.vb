''' <summary>
''' Flat row with two Doubles, eleven Strings, an optional DateTime, an optional Integer and a
''' Boolean. Here PAR2 is a nullable Integer, unlike the String PAR2 in MODELOS.
''' </summary>
Public Class sphistoricoprestamos1_Result
    Public Property NULI As Double
    Public Property AUTO As String
    Public Property AUT1 As String
    Public Property TITU As String
    Public Property TIT1 As String
    Public Property CURS As String
    Public Property APEL As String
    Public Property SOLI As System.Nullable(Of System.DateTime)
    Public Property NOMB As String
    Public Property NUSO As Double
    Public Property DIRE As String
    Public Property CODI As String
    Public Property VALO As String
    Public Property PAR1 As String
    Public Property PAR2 As System.Nullable(Of Integer)
    Public Property USARE As Boolean

End Class
