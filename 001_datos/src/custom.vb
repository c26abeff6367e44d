''' <summary>
''' Groups small nested data classes that hold auto-properties only and have no logic. Several of
''' them share a NOMB and COLU pair, with or without a numeric NURE or ORDE.
''' </summary>
Public Class custom
    ''' <summary>
    ''' Combines three Integer codes (FORM, TIPO, TIPOGENE) with a NOMB name.
    ''' </summary>
    Public Class TIPODOCUMENTO
        Public Property FORM As Integer

        Public Property TIPO As Integer

        Public Property TIPOGENE As Integer

        Public Property NOMB As String

    End Class

    ''' <summary>
    ''' NURE is Double here but Long in the CAMPOS classes below.
    ''' </summary>
    Public Class REFERENC
        Public Property NURE As Double

        Public Property REFE As String

    End Class

    ''' <summary>
    ''' ORDE is Double, unlike the Long NURE of the CAMPOS classes.
    ''' </summary>
    Public Class COLUMNAORDEN
        Public Property ORDE As Double
        Public Property NOMB As String
        Public Property COLU As String
    End Class

    ''' <summary>
    ''' CAMPOSSELECCION, CAMPOSORDEN and CAMPOSBUSQUEDA have the same members but are separate
    ''' types, so a value of one cannot be passed where another is expected.
    ''' </summary>
    Public Class CAMPOSSELECCION
        Public Property NURE As Long
        Public Property NOMB As String
        Public Property COLU As String
    End Class

    Public Class CAMPOSORDEN
        Public Property NURE As Long
        Public Property NOMB As String
        Public Property COLU As String
    End Class

    ''' <summary>
    ''' idUsuario is Long here, while conexionusuarios.idusuario is Integer.
    ''' </summary>
    Public Class DATOSUSUARIO
        Public Property idUsuario As Long
        Public Property nombreUsuario As String
        Public Property emailUsuario As String
    End Class

    Public Class FOTOGRAFIA
        Public Property idFoto As Long
        Public Property NOMB As String
    End Class

    Public Class CAMPOSBUSQUEDA
        Public Property NURE As Long
        Public Property NOMB As String
        Public Property COLU As String
    End Class

    ''' <summary>
    ''' Carries the NOMB and COLU pair without a NURE number.
    ''' </summary>
    Public Class CAMPOSCONDICIONBUSQUEDA
        Public Property NOMB As String
        Public Property COLU As String
    End Class

    ''' <summary>
    ''' Has the same two members as CAMPOSCONDICIONBUSQUEDA.
    ''' </summary>
    Public Class OPERADORES
        Public Property NOMB As String
        Public Property COLU As String
    End Class
End Class
