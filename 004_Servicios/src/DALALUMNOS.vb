' Data access for ALUMNOS loan rows, keyed by a book number (NULI) and a user number (NUSO), and
' for the parametros table. Each method opens its own syverexEntities context in a Using block, so
' no entity is tracked from one call to the next. devolver, renovar and insertar rethrow errors.
' Most other ALUMNOS methods swallow errors and return Nothing, which the declared return type
' turns into 0 or False.
Imports datos
Imports System
Imports System.Data.Entity
Imports System.Data.SqlClient
Partial Public Class dataAccessHandler

    Partial Public Class DALALUMNOS

        ''' <summary>
        ''' Returns the element at index 0 of the rows whose related LIBROS has this NULI. If
        ''' nothing matches, the index throws and the empty Catch returns Nothing.
        ''' </summary>
        Public Function prestado(ByVal NULI As Double) As ALUMNOS
            Try
                Using ctx = New syverexEntities()
                    Dim x = (From q In ctx.ALUMNOS
                            Where q.LIBROS.NULI = NULI
                            Select q).ToList()(0)
                    Return x
                End Using
            Catch
            End Try
            Return Nothing
        End Function
        ''' <summary>
        ''' Returns the highest NUSO among rows for this book. Any exception here, such as an empty
        ''' match, ends up as a result of 0.
        ''' </summary>
        Public Function prestadoA(ByVal NULI As Double) As Double
            Try
                Using ctx = New syverexEntities()
                    Dim x = (From q In ctx.ALUMNOS
                            Where q.LIBROS.NULI = NULI
                            Select q).Max(Function(y) y.NUSO)
                    Return x
                End Using
            Catch
            End Try

            Return Nothing
        End Function

        ''' <summary>
        ''' Archives a loan: copies its fields into a new ARCHPRES row, stamping FEDE with the
        ''' current time, then removes the ALUMNOS row. One SaveChanges commits both changes
        ''' together.
        ''' </summary>
        Public Function devolver(ByVal NULI As Double, ByVal nuso As Double) As Boolean
            Try
                Using ctx = New syverexEntities()
                    Dim p = New ARCHPRES()

                    Dim x = (From q In ctx.ALUMNOS
                            Where q.LIBROS.NULI = NULI And q.NUSO = nuso
                            Select q).SingleOrDefault
                    ' If no row matched, x is Nothing and this line throws; the Catch rethrows it
                    ' to the caller.
                    p.CURS = x.CURS
                    p.FEDE = Now
                    p.FEPE = x.FEPE
                    p.NULI = x.NULI
                    p.NUSO = x.NUSO
                    ctx.ALUMNOS.Remove(x)
                    ctx.ARCHPRES.Add(p)
                    ctx.SaveChanges()
                    Return True
                End Using
            Catch ex As Exception
                Throw
            End Try
        End Function

        ''' <summary>
        ''' Moves the loan's FEDE to the given date. A missing row throws on the assignment, and
        ''' SingleOrDefault throws if more than one row matches; both are rethrown.
        ''' </summary>
        Public Function renovar(ByVal NULI As Double, ByVal nuso As Double, ByVal fechaRenovacion As Date) As Boolean
            Try
                Using ctx = New syverexEntities()
                    Dim x = (From q In ctx.ALUMNOS
                            Where q.LIBROS.NULI = NULI And q.NUSO = nuso
                            Select q).SingleOrDefault

                    x.FEDE = fechaRenovacion
                    ctx.SaveChanges()
                    Return True
                End Using
            Catch ex As Exception
                Throw
            End Try
        End Function

        ''' <summary>
        ''' Unlike devolver and renovar, this filters on the row's own NULI column rather than
        ''' through LIBROS. Any failure, including no matching row, is swallowed and gives False.
        ''' </summary>
        Public Function eliminar(ByVal nuli As Double, ByVal nuso As Double) As Boolean
            Try
                Using ctx = New syverexEntities()
                    Dim x = (From q In ctx.ALUMNOS
                            Where q.NULI = nuli And q.NUSO = nuso
                            Select q).SingleOrDefault
                    ctx.ALUMNOS.Remove(x)
                    ctx.SaveChanges()
                    Return True
                End Using
            Catch

            End Try
            Return Nothing
        End Function

        ''' <summary>
        ''' True when at least one row has this NULI/NUSO pair; a query failure also yields False.
        ''' </summary>
        Public Function existe(ByVal nuli As Double, ByVal nuso As Double) As Boolean
            Try
                Using ctx = New syverexEntities()
                    Dim x = (From q In ctx.ALUMNOS
                             Where q.NULI = nuli And q.NUSO = nuso
                             Select q).Count()
                    If (x > 0) Then
                        Return True
                    End If
                    Return False
                End Using
            Catch

            End Try
            Return Nothing
        End Function

        ''' <summary>
        ''' Counts the loans held by one user; on failure the result is 0.
        ''' </summary>
        Public Function nroprestamos(ByVal nuso As Double) As Integer
            Try
                Using ctx = New syverexEntities()
                    Dim x = (From q In ctx.ALUMNOS
                             Where q.NUSO = nuso
                             Select q).Count()

                    Return x
                End Using
            Catch
            End Try
            Return Nothing
        End Function


        ''' <summary>
        ''' Each path either returns True or throws; errors other than SqlException also propagate.
        ''' </summary>
        Public Function insertar(ByVal nuli As Double, ByVal nuso As Double, ByVal curs As String, ByVal fepe As Date, ByVal fede As Date) As Boolean

            Try
                Using ctx = New syverexEntities()
                    Dim p = New ALUMNOS()
                    p.NULI = nuli
                    p.NUSO = nuso
                    p.CURS = curs
                    p.FEPE = fepe
                    p.FEDE = fede
                    ctx.ALUMNOS.Add(p)
                    ctx.SaveChanges()
                    Return True
                End Using
            Catch ex As SqlException
                Throw
            End Try
        End Function


    End Class

    Partial Public Class DALPARAMETROS
        ''' <summary>
        ''' ToList runs the query before the context is disposed, so the caller gets loaded rows.
        ''' </summary>
        Public Function listar() As IEnumerable(Of parametros)
            Using ctx = New syverexEntities()
                Dim x = (From q In ctx.parametros Select q).ToList()
                Return x
            End Using
        End Function
        ''' <summary>
        ''' Expects at most one parametros row: returns Nothing when the table is empty, and
        ''' SingleOrDefault throws when it has several.
        ''' </summary>
        Public Function listarP() As parametros
            Using ctx = New syverexEntities()
                Dim x = (From q In ctx.parametros Select q).SingleOrDefault
                Return x
            End Using
        End Function
    End Class

End Class
