' TEMPORARY SCRATCH: delete each member when its real one lands. Must be deleted before the end.
Partial Public Class dataAccessHandler
    Partial Public Class DALSOCIOS
        Public Function listar_historico(a As Object) As List(Of datos.sphistoricoprestamos1_Result)
            Return Nothing
        End Function
    End Class
    Partial Public Class DALlIBROS
        Public Function listar_historico(a As Object) As List(Of datos.sphistoricoprestamos1_Result)
            Return Nothing
        End Function
    End Class
    Partial Public Class DALVlIBROS
        Public Function listar(a As Date, b As Date, c As String, d As String) As List(Of datos.splistaprestamos_Result)
            Return Nothing
        End Function
    End Class
End Class
