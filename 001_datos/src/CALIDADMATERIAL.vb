''' <summary>
''' Holds an Integer IDCAL, a NOMB string and a Short TIPO code.
''' </summary>
Public Class CALIDADMATERIAL
    Inherits Object

    Public Property IDCAL As Integer

    Public Property NOMB As String

    Public Property TIPO As Short
End Class
