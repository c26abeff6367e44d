' Record with an Integer idusuario, String fields, and claveusuario kept as a Byte array.
Public Partial Class usuario
    Property idusuario() As Integer
    Property nombreusuario() As String
    Property claveusuario() As Byte()
    Property emailusuario() As String
    Property codigoestatus() As String
End Class
