''' <summary>
''' Holds a Short NUFO together with the strings NOMB and CORTO.
''' </summary>
Public Class FORM
    Inherits Object

    Public Property NUFO As Short

    Public Property NOMB As String

    Public Property CORTO As String
End Class
