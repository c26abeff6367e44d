''' <summary>
''' Pairs the strings NUCO and MATE, with the same members as CATALAN.
''' </summary>
Public Class CDU
    Inherits Object

    Public Property NUCO As String

    Public Property MATE As String

End Class
