''' <summary>
''' Holds a Short NUCA, a NOMB string and an Integer IdCali.
''' </summary>
Public Class CALIFICACION
    Inherits Object

    Public Property NUCA As Short

    Public Property NOMB As String

    Public Property IdCali As Integer
End Class
