' Data-access routines for courses and letter formats, each opening its own Entity Framework
' context and disposing it before returning, so any entities handed back are detached. Results are
' materialized with ToList or SingleOrDefault inside the Using block, because enumerating after
' disposal would fail. The insert, delete, update, existence and key routines catch every
' exception and report failure as False or 0, while the list and lookup routines let exceptions
' reach the caller. New course keys come from proximoCURSO, which runs on its own separate
' context.
Imports datos
Imports System.Data.Entity
Imports Servicios.StaticClasses.Validaciones

Partial Public Class dataAccessHandler

#Region "Subclases"


    Partial Public Class DALCURSOS

        'obtiene el proximo valor para la clave primaria
        Public Function proximoCURSO() As Integer
            Try
                Using ctx As New syverexEntities
                    ' The cast to IEnumerable makes Max run in memory over every loaded course
                    ' rather than in the database. For stored NUCU values 3, 7 and 5, the result
                    ' is 8.
                    Dim maximo As Integer = CType((From q In ctx.CURSOS
                                                   Select q), IEnumerable(Of CURSOS)).Max(Function(x) x.NUCU)
                    Return maximo + 1
                End Using

            Catch ex As Exception

            End Try
            ' Any failure, including one thrown by Max, gives 0 instead of an exception, so
            ' callers cannot tell an error from a key of 0.
            Return 0
        End Function


#End Region
        Public Function insertarCURSO(ocup As String, sin As String) As Boolean
            Try
                Using ctx As New syverexEntities
                    Dim oCURSO As New CURSOS
                    oCURSO.OCUP = ocup
                    oCURSO.SIN = sin
                    ' The key is computed before Add, in a different context from the one saving
                    ' this course.
                    oCURSO.NUCU = proximoCURSO()

                    ctx.CURSOS.Add(oCURSO)
                    ctx.SaveChanges()

                    Return True
                End Using


            Catch ex As Exception

            End Try
            ' Reached only when building or saving the course threw; the exception is discarded.
            Return False
        End Function


        ''' <summary>
        ''' False is returned both when no course has this OCUP and when the query fails.
        ''' </summary>
        Public Function existe(OCUP As String) As Boolean
            Try
                Using ctx As New syverexEntities
                    Dim count As Integer = (From q In ctx.CURSOS
                                            Where q.OCUP = OCUP
                                            Select q
                                            ).Count

                    If count > 0 Then
                        Return True
                    Else
                        Return False
                    End If

                End Using

            Catch ex As Exception

            End Try
            Return False
        End Function

        ''' <summary>
        ''' Overdue loans of every course at the date (a short date string), each row with the
        ''' paragraphs of the letter template numo.
        ''' </summary>
        Public Function listar_reclamacion(ByVal numo As Double, ByVal fecha As String) As IEnumerable(Of spreclamacion_Result)
            Using ctx As New syverexEntities
                Dim lista = (From q In ctx.spreclamacion(Nothing, "todoscursos", CInt(numo), CDate(fecha))
                             Select q).ToList
                Return lista
            End Using
        End Function

        ''' <summary>
        ''' The same stored procedure in "uncurso" mode, limited to the course curs.
        ''' </summary>
        Public Function listar_reclamacion(ByVal curs As String, ByVal numo As Double, ByVal fecha As String) As IEnumerable(Of spreclamacion_Result)
            Using ctx As New syverexEntities
                Dim lista = (From q In ctx.spreclamacion(curs, "uncurso", CInt(numo), CDate(fecha))
                             Select q).ToList
                Return lista
            End Using
        End Function

    End Class

    Partial Public Class DALFORMATOS

#Region "Insert,list,find"

        Public Function listar() As IEnumerable(Of FORMATOS)
            Dim lista As List(Of FORMATOS)

            Using ctx As New syverexEntities
                lista = (From q In ctx.FORMATOS
                         Select q).ToList
            End Using

            Return lista
        End Function

        Public Function listar(filtro As String) As IEnumerable(Of FORMATOS)
            Dim lista As List(Of FORMATOS)

            Using ctx As New syverexEntities
                ' Contains becomes a substring match in the query, and matches come back sorted by
                ' name.
                lista = (From q In ctx.FORMATOS
                         Where q.NOMB.Contains(filtro)
                         Order By q.NOMB
                         Select q).ToList
            End Using

            Return lista
        End Function

        Public Function listar(ByVal NUFO As Long) As FORMATOS
            Dim oFORMATOS As FORMATOS

            Using ctx As New syverexEntities
                ' SingleOrDefault gives Nothing when no row has this NUFO and throws when more
                ' than one does.
                oFORMATOS = (From q In ctx.FORMATOS
                               Where q.NUFO = NUFO
                               Select q).SingleOrDefault()
            End Using

            Return oFORMATOS
        End Function

        ''' <summary>
        ''' A missing NUFO gives Nothing.
        ''' </summary>
        Public Function listar_NOMB(ByVal NUFO As Long) As String
            Dim oFORMATOS As FORMATOS

            Using ctx As New syverexEntities
                oFORMATOS = (From q In ctx.FORMATOS
                               Where q.NUFO = NUFO
                               Select q).SingleOrDefault()
            End Using

            ' Only the name is kept, and the entity is dropped after the context closes.
            Return If(oFORMATOS Is Nothing, Nothing, oFORMATOS.NOMB)
        End Function

        Public Function eliminar(nufo As Long) As Boolean
            Try
                Using ctx As New syverexEntities
                    Dim oFORMATOS As FORMATOS
                    oFORMATOS = (From q In ctx.FORMATOS
                                     Where q.NUFO = nufo
                                     Select q).SingleOrDefault

                    ' When no row matches, oFORMATOS is Nothing, Remove throws, and the catch
                    ' turns that into False.
                    ctx.FORMATOS.Remove(oFORMATOS)
                    ctx.SaveChanges()
                    Return True
                End Using

            Catch ex As Exception

            End Try
            Return False
        End Function

#End Region

        ''' <summary>
        ''' The row is found by anterior.NUFO, and only NOMB is copied from nuevo. Its other fields
        ''' are ignored.
        ''' </summary>
        Public Function modificar(anterior As FORMATOS, nuevo As FORMATOS) As Boolean
            'este medoto modifica mediante una actualizacion propiamente dicha
            Try
                Using ctx As New syverexEntities
                    Dim oFORMATOS As FORMATOS
                    oFORMATOS = (From q In ctx.FORMATOS
                                     Where q.NUFO = anterior.NUFO
                                     Select q).SingleOrDefault

                    ' The entity is tracked by ctx, so SaveChanges writes this change as an
                    ' update. A missing row makes oFORMATOS Nothing, and this line's exception
                    ' becomes False.
                    oFORMATOS.NOMB = nuevo.NOMB

                    ctx.SaveChanges()

                    Return True
                End Using

            Catch ex As Exception

            End Try
            Return False
        End Function

        Public Function existe(nufo As Long) As Boolean
            Try
                Using ctx As New syverexEntities
                    Dim count As Integer = (From q In ctx.FORMATOS
                                            Where q.NUFO = nufo
                                            Select q).Count

                    If count > 0 Then
                        Return True
                    Else
                        Return False
                    End If

                End Using

            Catch ex As Exception

            End Try
            Return False
        End Function

        Public Function existe(nomb As String) As Boolean
            Try
                Using ctx As New syverexEntities
                    Dim count As Integer = (From q In ctx.FORMATOS
                                            Where q.NOMB = nomb
                                            Select q).Count

                    If count > 0 Then
                        Return True
                    Else
                        Return False
                    End If

                End Using

            Catch ex As Exception

            End Try
            Return False
        End Function

        Public Function insertar(nomb As String) As Boolean
            Try
                Using ctx As New syverexEntities
                    Dim oFORMATOS As New datos.FORMATOS
                    oFORMATOS.NOMB = nomb
                    ' CInt narrows the value from proximo. An out-of-range value throws and is
                    ' caught, which yields False.
                    oFORMATOS.NUFO = CInt(proximo())
                    ' idForm always gets the same number as NUFO on insert.
                    oFORMATOS.idForm = oFORMATOS.NUFO

                    ctx.FORMATOS.Add(oFORMATOS)
                    ctx.SaveChanges()

                    Return True
                End Using


            Catch ex As Exception

            End Try
            Return False
        End Function


    End Class

End Class
