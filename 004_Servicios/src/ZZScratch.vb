' TEMPORARY SCRATCH: delete each member when its real one lands. Must be deleted before the end.
Partial Public Class dataAccessHandler
    Partial Public Class DALSOCIOS
        Public Function listar_reclamacion(a As Object, b As Object) As List(Of datos.spreclamacion_Result)
            Return Nothing
        End Function
        Public Function listar_reclamacion(a As Object, b As Object, c As Object) As List(Of datos.spreclamacion_Result)
            Return Nothing
        End Function
    End Class
    Partial Public Class DALCURSOS
        Public Function listar_reclamacion(a As Object, b As Object) As List(Of datos.spreclamacion_Result)
            Return Nothing
        End Function
        Public Function listar_reclamacion(a As Object, b As Object, c As Object) As List(Of datos.spreclamacion_Result)
            Return Nothing
        End Function
    End Class
End Class
