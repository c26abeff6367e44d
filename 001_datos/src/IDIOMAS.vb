''' <summary>
''' Holds an Integer NUID, a NOMB string and an Integer idIdio.
''' </summary>
Public Class IDIOMAS
    Inherits Object

    Public Property NUID As Integer

    Public Property NOMB As String

    Public Property idIdio As Integer
End Class
