' Row of a Double numo with its resu and nomb text.
Public Partial Class Vmodelos
    Property numo As Double
    Property resu As String
    Property nomb As String

End Class
