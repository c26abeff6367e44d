' Data-access classes nested in dataAccessHandler. Each method opens its own syverexEntities
' context in a Using block, runs a LINQ query or stored procedure, and turns the result into a
' list before the context is disposed. DALVCL_REF lists, checks, inserts and deletes vcl_ref rows
' keyed by NULI and NURE. DALCOLUMNAORDEN supplies a fixed set of sort columns. DALALUMNOS also
' prices an overdue loan from the days late and the rate given by DALPARAMETROS.
Imports datos

Partial Public Class dataAccessHandler

    Partial Public Class DALVPRESTAMOSALUMNOS
    End Class

    Public Class DALVCL_REF
        Public Function listar() As IEnumerable(Of vcl_ref)
            Using db As New syverexEntities

                ' ToList runs the query while the context is still open, so callers get loaded
                ' rows rather than a query that would fail once the context is disposed.
                Return (From q In db.vcl_ref Select q).ToList

            End Using


        End Function

        Public Function listar(ByVal nuli As Double) As IEnumerable(Of vcl_ref)
            Using db As New syverexEntities

                Return (From q In db.vcl_ref Where q.NULI = nuli Select q).ToList

            End Using

        End Function


        Public Function eliminar(ByVal nuli As Double, ByVal nure As Double) As Boolean
            Try
                Using db As New syverexEntities
                    ' The procedure takes nure first and nuli second, the reverse of this method's
                    ' parameters. Any exception is swallowed and reported as False.
                    db.speliminarcl_ref(nure, nuli)
                    Return True
                End Using
            Catch ex As Exception

            End Try
            Return False
        End Function


        Public Function existe(ByVal nuli As Double, ByVal nure As Double) As Boolean
            Try
                Using db As New syverexEntities
                    ' A database error is also caught and returns False, so callers cannot tell a
                    ' failure apart from a missing pair.
                    Dim cnt As Integer = (From q In db.vcl_ref
                                      Where q.NULI = nuli And q.NURE = nure
                                      Select q).Count
                    If cnt > 0 Then
                        Return True
                    Else
                        Return False
                    End If
                End Using
            Catch ex As Exception

            End Try
            Return False
        End Function

        Public Function insertar(ByVal nuli As Double, ByVal nure As Double) As Boolean
            Try
                Using db As New syverexEntities
                    ' As in eliminar, the arguments go to the procedure in the order nure, nuli.
                    db.spinsertarcl_ref(nure, nuli)
                    Return True
                End Using
            Catch ex As Exception

            End Try
            Return False
        End Function

    End Class

    Public Class DALCOLUMNAORDEN

        ''' <summary>
        ''' The list is built in memory. ORDE fixes the display order, NOMB is the label shown, and
        ''' COLU is the column code.
        ''' </summary>
        Function listar() As IEnumerable(Of custom.COLUMNAORDEN)
            Using db As New syverexEntities
                Dim lista As New List(Of custom.COLUMNAORDEN)
                lista.Add(New custom.COLUMNAORDEN With {.ORDE = 1, .NOMB = "Socio", .COLU = "NOMB"})
                lista.Add(New custom.COLUMNAORDEN With {.ORDE = 2, .NOMB = "Fecha de Prestamo", .COLU = "FEPE"})
                lista.Add(New custom.COLUMNAORDEN With {.ORDE = 3, .NOMB = "Fecha de Devolución", .COLU = "FEDE"})
                lista.Add(New custom.COLUMNAORDEN With {.ORDE = 4, .NOMB = "Nro de Socio", .COLU = "NUSO"})
                lista.Add(New custom.COLUMNAORDEN With {.ORDE = 5, .NOMB = "Titulo", .COLU = "TITU"})
                lista.Add(New custom.COLUMNAORDEN With {.ORDE = 6, .NOMB = "Nro de Registro", .COLU = "NULI"})
                lista.Add(New custom.COLUMNAORDEN With {.ORDE = 7, .NOMB = "Curso", .COLU = "CURS"})
                Return lista
            End Using
        End Function


    End Class

    Public Class DALVReservas

        Public Function listar() As IEnumerable(Of VRESERVAS)
            Using db As New syverexEntities
                Return (From q In db.VRESERVAS Select q).ToList

            End Using
        End Function

    End Class
    Public Class DALVALUMNOS
        Public Function listar() As IEnumerable(Of VALUMNOS)
            Using db As New syverexEntities

                Return (From q In db.VALUMNOS Select q).ToList

            End Using
        End Function

        Public Function listar(ByVal nuli As Double) As VALUMNOS
            Using db As New syverexEntities

                ' SingleOrDefault returns Nothing when no row matches, and throws if more than one
                ' row has this NULI.
                Return (From q In db.VALUMNOS Where q.NULI = nuli Select q).SingleOrDefault

            End Using
        End Function

    End Class
    Partial Public Class DALALUMNOS
        Public Function listar() As IEnumerable(Of ALUMNOS)
            Using db As New syverexEntities

                Return (From q In db.ALUMNOS Select q).ToList

            End Using
        End Function

        Public Function listar(ByVal filtro As String) As IEnumerable(Of ALUMNOS)
            Using db As New syverexEntities

                ' Filters and sorts by the title of the related LIBROS row, not by any field of
                ' ALUMNOS itself.
                Return (From q In db.ALUMNOS Where q.LIBROS.TITU.Contains(filtro) Order By q.LIBROS.TITU Select q).ToList

            End Using

        End Function

        Public Function calcularMulta(ByVal nuli As Double, ByVal nuso As Double) As String
            Dim conteo As Long = 0
            Using db As New syverexEntities
                ' If no loan matches, conteo stays 0 and the fine comes out as zero.
                Dim reg = (From q In db.ALUMNOS Where q.NULI = nuli And q.NUSO = nuso Select q).SingleOrDefault

                If Not reg Is Nothing Then
                    Dim ahora As Date = Now
                    Dim fede As Date = reg.FEDE
                    If ahora > fede Then
                        ' DateDiff by day counts calendar-day boundaries crossed. For example, a
                        ' due time of 18:00 with now at 09:00 two days later gives 2.
                        conteo = DateDiff(DateInterval.Day, fede, ahora)

                    End If
                End If
            End Using
            Dim parametros As New DALPARAMETROS
            ' The daily rate is multiplied by the days late. For example, a rate of 5 and 3 days
            ' late gives 15.
            Dim multa As Long? = parametros.listarP.multa * conteo
            ' The result is text, the amount and currency code joined by a space. listarP is
            ' called a second time to get the currency code.
            Return multa & " " & parametros.listarP.codmonedamulta
        End Function

    End Class

End Class
