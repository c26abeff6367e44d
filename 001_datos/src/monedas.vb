''' <summary>
''' Three String properties: a currency code, its description and its abbreviation.
''' </summary>
Public Class monedas
    Public Property codmoneda As String
    Public Property descripcionmoneda As String
    Public Property abreviatura As String
End Class
