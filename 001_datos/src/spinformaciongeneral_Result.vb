''' <summary>
''' Row holding a nullable Integer orden, the String Base_de_Datos and a nullable Decimal
''' Ejemplares.
''' </summary>
Public Class spinformaciongeneral_Result
    Public Property orden As System.Nullable(Of Integer)
    Public Property Base_de_Datos As String
    Public Property Ejemplares As System.Nullable(Of Decimal)

End Class
