''' <summary>
''' Holds the strings OCUP and SIN together with an Integer NUCU.
''' </summary>
Public Class CURSOS
    Inherits Object

    Public Property OCUP As String

    Public Property SIN As String

    Public Property NUCU As Integer

End Class
