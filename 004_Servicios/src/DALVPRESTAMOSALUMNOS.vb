' Reads rows of the vprestamosalumnos view through a short-lived syverexEntities context, either
' by exact NUSO or by an inclusive date range on one of two date columns.
Imports Servicios.dataAccessHandler
Imports datos


Partial Public Class dataAccessHandler

    Partial Public Class DALVPRESTAMOSALUMNOS

        Public Function listar(ByVal NUSO As Double) As IEnumerable(Of vprestamosalumnos)

            Using dbE As New syverexEntities
                ' ToList runs the query before the Using block disposes the context, so callers
                ' get loaded rows rather than a deferred query.
                Return (From q In dbE.vprestamosalumnos Where q.NUSO = NUSO Select q).ToList
            End Using

        End Function


        Public Function listar(ByVal fdesde As Date, ByVal fhasta As Date, ByVal tipoFiltro As String) As IEnumerable(Of vprestamosalumnos)

            Using dbE As New syverexEntities

                ' Only "D" selects FEDE; any other value, Nothing included, filters on FEPE. Both
                ' bounds are inclusive and results are sorted by NOMB.
                If tipoFiltro = "D" Then
                    Return (From q In dbE.vprestamosalumnos Where _
                                                                         (q.FEDE >= fdesde And q.FEDE <= fhasta) Order By q.NOMB Select q).ToList
                Else
                    Return (From q In dbE.vprestamosalumnos Where _
                                                                         (q.FEPE >= fdesde And q.FEPE <= fhasta) Order By q.NOMB Select q).ToList

                End If

            End Using

        End Function


    End Class

End Class
