''' <summary>
''' Holds an idusuario, an idproceso, a nombremaquina string and a Long logdatetime value.
''' </summary>
Public Class conexionusuarios
    Inherits Object

    Public Property idusuario As Integer

    Public Property logdatetime As Long

    Public Property nombremaquina As String

    Public Property idproceso As Integer
End Class
