' Nested data-access classes read and write book and content records through the syverexEntities
' Entity Framework context and one stored procedure. Every method opens its own context in a Using
' block, runs a LINQ query or procedure call, and disposes the context before returning. No fields
' are kept, so calls need no particular order. Failures are handled differently by method: book
' counts return 0, marcarDesmarcar and the content inserts rethrow, and modificar returns False.
Imports datos
Imports System.Data.SqlClient
Partial Public Class dataAccessHandler
    Partial Class DALlIBROS
        Public Function cantidadLibros() As Long
            Try
                Using context As New syverexEntities
                    ' Counts only rows whose NULI is non-zero, so a book
                    ' with NULI 0 is left out. Any exception yields 0, the same as an empty table.
                    Dim cant As Integer = (From q In context.LIBROS
                                           Select q).Count(Function(x) x.NULI <> 0)

                    If cant = Nothing Then cant = 0
                    Return cant
                End Using
            Catch ex As Exception
            End Try
            Return 0
        End Function
        ''' <summary>
        ''' Counts rows whose FICH is non-zero, filtered in the query before Count. The Integer
        ''' result widens to the Long return type, and any exception yields 0.
        ''' </summary>
        Public Function cantidadLibrosMarcados() As Long
            Try
                Using context As New syverexEntities
                    Dim cant As Integer = (From q In context.LIBROS
                                           Where q.FICH <> 0
                                           Select q).Count

                    If cant = Nothing Then cant = 0
                    Return cant
                End Using
            Catch ex As Exception
            End Try
            Return 0
        End Function
        ''' <summary>
        ''' Passes the range, field type, presentation and mark flag to the spmarcarlibros
        ''' procedure. CShort narrows tipocampo and marcar, so a value outside -32768 to 32767
        ''' raises OverflowException, which Throw passes on to the caller unchanged. True means only
        ''' that the call completed.
        ''' </summary>
        Public Function marcarDesmarcar(filtrodesde As String, filtrohasta As String, tipocampo As Integer, tipopresentacion As String, marcar As Integer) As Boolean
            Try
                Using ctx As New syverexEntities
                    ctx.spmarcarlibros(filtrodesde, filtrohasta, CShort(tipocampo), tipopresentacion, CShort(marcar))
                End Using
                Return True
            Catch ex As Exception
                Throw
            End Try
        End Function
    End Class
    Public Class DALCONTENIDO
        Public Function listar() As IEnumerable(Of CONTENIDO)
            ' ToList runs inside the Using block so the rows are loaded before the context is
            ' disposed. Returning the bare query would fail on enumeration once the context is
            ' gone.
            Using context As New syverexEntities()
                Dim query = From q In context.CONTENIDO
                            Select q
                Return query.ToList()
            End Using
        End Function

        ''' <summary>
        ''' Reads from VCONTENIDO rather than CONTENIDO and returns every match as a list. The list
        ''' is empty when no row has this NULI.
        ''' </summary>
        Public Function listar_uno(NULI As Double) As IEnumerable(Of VCONTENIDO)
            Using context As New syverexEntities()
                Dim query = From q In context.VCONTENIDO
                            Where q.NULI = NULI
                            Select q
                Return query.ToList()
            End Using
        End Function

        ''' <summary>
        ''' SingleOrDefault gives Nothing when no row matches, which leads to String.Empty. It
        ''' throws InvalidOperationException when two rows share the NULI, and that exception is not
        ''' caught here.
        ''' </summary>
        Public Function listar(NULI As Double) As String
            Using context As New syverexEntities
                Dim cont As CONTENIDO = (From q In context.CONTENIDO
                                         Where q.NULI = NULI
                                         Select q).SingleOrDefault
                If cont IsNot DBNull.Value AndAlso cont IsNot Nothing Then
                    Return cont.CONTMEMO
                End If
            End Using
            Return String.Empty
        End Function

        Public Function insertar(nuevo As CONTENIDO) As Boolean
            Try
                Using ctx As New syverexEntities
                    ctx.CONTENIDO.Add(nuevo)
                    ctx.SaveChanges()
                    Return True
                End Using
            Catch e As System.Data.Entity.Validation.DbEntityValidationException
                ' Each validation error wraps the previous exception as its inner exception. For
                ' errors A then B, the thrown exception carries B, its inner exception carries A,
                ' and the original DbEntityValidationException is innermost. Other exception types
                ' are not caught and propagate unchanged.
                Dim newException As Exception = e
                For Each eve As System.Data.Entity.Validation.DbEntityValidationResult In e.EntityValidationErrors
                    For Each ve As System.Data.Entity.Validation.DbValidationError In eve.ValidationErrors
                        Dim msj As String = String.Format("{0}:{1}", eve.Entry.Entity.ToString(), ve.ErrorMessage)
                        newException = New InvalidOperationException(msj, newException)
                    Next
                Next
                Throw newException
            End Try
        End Function

        ''' <summary>
        ''' Builds the entity from the two arguments instead of taking a ready one. It reports
        ''' validation errors with the same chaining as the other overload.
        ''' </summary>
        Public Function insertar(nuli As Double, contenido As String) As Boolean
            Try
                Using ctx As New syverexEntities
                    Dim cont As New CONTENIDO
                    cont.CONTMEMO = contenido
                    cont.NULI = nuli
                    ctx.CONTENIDO.Add(cont)
                    ctx.SaveChanges()
                    Return True
                End Using
            Catch e As System.Data.Entity.Validation.DbEntityValidationException
                Dim newException As Exception = e
                For Each eve As System.Data.Entity.Validation.DbEntityValidationResult In e.EntityValidationErrors
                    For Each ve As System.Data.Entity.Validation.DbValidationError In eve.ValidationErrors
                        Dim msj As String = String.Format("{0}:{1}", eve.Entry.Entity.ToString(), ve.ErrorMessage)
                        newException = New InvalidOperationException(msj, newException)
                    Next
                Next
                Throw newException
            End Try
        End Function

        ''' <summary>
        ''' Upsert keyed on NULI: it updates CONTMEMO on the existing row or adds a new row, and one
        ''' SaveChanges commits either case. Any exception returns False, including the one
        ''' SingleOrDefault raises when NULI is duplicated.
        ''' </summary>
        Public Function modificar(nuli As Double, contenido As String) As Boolean
            Try
                Using ctx As New syverexEntities
                    Dim cont As CONTENIDO = (From q In ctx.CONTENIDO
                                             Where q.NULI = nuli
                                             Select q).SingleOrDefault
                    If cont IsNot Nothing Then
                        cont.CONTMEMO = contenido

                    Else
                        Dim nuevo As New CONTENIDO
                        nuevo.CONTMEMO = contenido
                        nuevo.NULI = nuli
                        ctx.CONTENIDO.Add(nuevo)
                    End If
                    ctx.SaveChanges()
                    Return True
                End Using
            Catch ex As Exception
            End Try
            Return False
        End Function
    End Class

    Public Class DALVLIBROREFERENC
        Public Function listar() As IEnumerable(Of vlibrosreferenc)
            Using context As New syverexEntities()
                Dim query = From q In context.vlibrosreferenc
                            Select q
                Return query.ToList()
            End Using
        End Function
        ''' <summary>
        ''' Filters on the view's lowercase nuli column and materializes the list before the context
        ''' closes, so the caller can enumerate it safely.
        ''' </summary>
        Public Function listar(NULI As Double) As IEnumerable(Of vlibrosreferenc)
            Dim query As List(Of vlibrosreferenc)
            Using context As New syverexEntities()
                Dim rta As String = String.Empty

                query = (From q In context.vlibrosreferenc
                         Where q.nuli = NULI
                         Select q).ToList()
                Return query
            End Using
        End Function
    End Class

    Public Class DALLIBROSREFERENC
        Public Function listar() As IEnumerable(Of vlibrosreferenc)
            Using context As New syverexEntities()
                Dim query = From q In context.vlibrosreferenc
                            Select q
                Return query.ToList()
            End Using
        End Function
        ''' <summary>
        ''' Concatenates the REFE of each matching row, each followed by vbNewLine. References "A"
        ''' and "B" give "A", newline, "B", newline. With no matching rows the loop adds nothing and
        ''' the empty rta is returned.
        ''' </summary>
        Public Function listar(NULI As Double) As String
            Using context As New syverexEntities()
                Dim rta As String = String.Empty
                Dim cont As List(Of vlibrosreferenc) = (From q In context.vlibrosreferenc
                                                        Where q.nuli = NULI
                                                        Select q).ToList()
                If cont IsNot DBNull.Value AndAlso cont IsNot Nothing Then
                    For Each c As vlibrosreferenc In cont
                        rta = rta & c.REFE & vbNewLine
                    Next
                    Return rta
                End If
            End Using
            Return String.Empty
        End Function
        Public Function insertar(nuli As Double, nure As Double) As Boolean
            Try
                Using ctx As New syverexEntities
                    Return True
                End Using
            Catch ex As Exception
            End Try
            Return False
        End Function
    End Class
    Partial Public Class DALTIPOMATERIAL
    End Class

End Class
