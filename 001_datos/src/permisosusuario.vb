''' <summary>
''' Pairs a user id and a menu id with a nullable Int16 permitir.
''' </summary>
Public Class permisosusuario

    Public Property Idusuario As Integer
    Public Property Idmenu As Integer
    Public Property permitir As System.Nullable(Of System.Int16)

End Class
