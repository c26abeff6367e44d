' Pairs a String TIPO with NOMB, while the TIPO fields in the other types here are Short.
Public Partial Class TIPOMODELOS

    Property TIPO As String
    Property NOMB As String

End Class
