''' <summary>
''' Pairs the strings NUCO and MATE; NUCO is stored as text, not as a number.
''' </summary>
Public Class CATALAN
    Inherits Object

    Public Property NUCO As String

    Public Property MATE As String

End Class
