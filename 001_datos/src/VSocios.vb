' Row of a Double No_Socio with its Nombre and Apellidos text.
Public Partial Class VSocios
    Property No_Socio As Double

    Property Nombre As String

    Property Apellidos As String
End Class
