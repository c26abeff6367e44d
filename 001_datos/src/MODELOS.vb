''' <summary>
''' Plain data holder with six String properties and one Double, and no logic.
''' </summary>
Public Class MODELOS
    Public Property resu As String
    Public Property fech As String
    Public Property firm As String
    Public Property numo As Double
    Public Property TIPO As String
    Public Property PAR1 As String
    Public Property PAR2 As String

End Class
