' Reads and updates lookup data for material types, forms and the student loan view through a
' syverexEntities context. Each method opens its own context in a Using block and materializes
' results with ToList or SingleOrDefault before disposal, so no state is shared between calls.
' Single-row lookups return Nothing when no row matches and throw when several match. Only
' modificar writes, reporting failure as False.
Imports datos
Partial Public Class dataAccessHandler
    Partial Public Class DALTIPOMATERIAL

        ''' <summary>
        ''' Rows with TIPO equal to 1 are left out here, but the two lookup overloads below do not
        ''' filter them.
        ''' </summary>
        Public Function listar() As IEnumerable(Of TIPOMATERIAL)
            Using db As New syverexEntities

                Return (From q In db.TIPOMATERIAL
                        Where q.TIPO <> 1
                        Select q).ToList
            End Using
        End Function

        Public Function listar(nomb As String) As TIPOMATERIAL
            Using db As New syverexEntities

                Return (From q In db.TIPOMATERIAL
                        Where q.NOMB = nomb
                        Select q).SingleOrDefault
            End Using
        End Function

        Public Function listar(tipo As Integer) As TIPOMATERIAL
            Using db As New syverexEntities

                Return (From q In db.TIPOMATERIAL
                        Where q.TIPO = tipo
                        Select q).SingleOrDefault
            End Using
        End Function

        ''' <summary>
        ''' Returns True even when no row has that name, since SaveChanges then has nothing to save;
        ''' only an exception, such as duplicate names in SingleOrDefault, gives False.
        ''' </summary>
        Public Function modificar(nomb As String, nrodias As Integer) As Boolean
            Try
                Using db As New syverexEntities

                    Dim tipo = (From q In db.TIPOMATERIAL
                            Where q.NOMB = nomb
                            Select q).SingleOrDefault

                    If tipo IsNot Nothing Then
                        tipo.DIASPRESTAMO = nrodias
                    End If
                    db.SaveChanges()
                    Return True
                End Using
            Catch ex As Exception
                Return False
            End Try
        End Function
        
    End Class

    Public Class DALFORM
        Public Function listar(TIPO As Integer) As IEnumerable(Of FORM)

            Using db2 As New syverexEntities


                ' Joins the view to FORM on NUFO for the requested tipo; a form linked several
                ' times to that tipo appears once per link.
                Dim list = (From q In db2.vtipoform
                               From p In db2.FORM
                               Where q.tipo = TIPO And q.NUFO = p.NUFO
                               Select p).ToList


                Return (From p In list).ToList

            End Using
        End Function

        Public Function listar() As IEnumerable(Of FORM)
            Using db As New syverexEntities

                Dim list = (From q In db.FORM
                        Where q.NUFO <> 0
                        Order By q.NOMB
                        Select q).ToList

                list.Add(New FORM With {.NUFO = 100, .NOMB = "Todos los Tipos"})

                Return list.ToList
            End Using
        End Function

        Public Function listar_NOMB(NUFO As Integer) As String
            Using db As New syverexEntities
                ' Stays an empty string, not Nothing, when no form has that NUFO.
                Dim str As String = String.Empty, TIPO = (From q In db.FORM
                        Where q.NUFO = NUFO
                        Select q).SingleOrDefault

                If TIPO IsNot Nothing Then
                    str = TIPO.NOMB
                End If
                Return str
            End Using

        End Function
    End Class

    Partial Public Class DALVPRESTAMOSALUMNOS
        
        Public Function listar() As IEnumerable(Of vprestamosalumnos)
            Using db As New syverexEntities
                Dim lista = (From q In db.vprestamosalumnos
                             Order By q.NUSO
                             Select q).ToList

                Return lista
            End Using
        End Function

        Public Function listarporAula() As IEnumerable(Of vprestamosalumnos)
            Using db As New syverexEntities
                ' Same rows as listar, ordered by CURS instead of NUSO.
                Dim lista = (From q In db.vprestamosalumnos
                             Order By q.CURS
                             Select q).ToList

                Return lista
            End Using
        End Function

    End Class

End Class
