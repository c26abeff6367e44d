''' <summary>
''' Flat record of two Doubles, a String and an optional DateTime.
''' </summary>
Public Class RESERVAS
    Public Property NULI As Double
    Public Property NUSO As Double
    Public Property CURS As String
    Public Property FEDE As System.Nullable(Of System.DateTime)

End Class
