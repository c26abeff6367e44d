' Reads and writes library members (SOCIOS) through the Entity Framework context syverexEntities.
' Each method opens its own context in a Using block, runs one query, stored procedure or save,
' and disposes the context, so the entities it returns are no longer tracked. Lookups go by the
' numeric key NUSO or by text in NOMB, and the report methods wrap stored procedures whose results
' are materialized before disposal. insertar takes its key from proximo. Most failures become
' False or 0, but eliminar and the report methods let exceptions through.
Imports datos

Imports System.Data.Entity

Partial Public Class dataAccessHandler

    Partial Public Class DALSOCIOS
        ''' <summary>
        ''' Keeps only members whose EMAIL has at least one character, so rows with an empty EMAIL
        ''' are left out.
        ''' </summary>
        Public Function listarConCorreo() As IEnumerable(Of SOCIOS)
            Using db As New syverexEntities
                Dim query = From q In db.SOCIOS
                    Where q.EMAIL.Length > 0
                    Select q
                ' ToList runs the query while the context is still open. A deferred query returned
                ' from here would fail on first enumeration because the context is already
                ' disposed.
                Return query.ToList
            End Using
        End Function
        Public Function Socio(ByVal NUSO As Double) As SOCIOS
            Using db As New syverexEntities

                ' SingleOrDefault gives Nothing when no member has this NUSO and throws if more
                ' than one does.
                Dim query = (From q In db.SOCIOS
                            Where q.NUSO = NUSO
                            Select q).SingleOrDefault
                Return query
            End Using
        End Function

        Public Function listar(ByVal NUSO As Double) As IEnumerable(Of SOCIOS)
            Using db As New syverexEntities
                ' Uses the same key filter as Socio but returns a list, which is empty rather than
                ' Nothing when nothing matches.
                Dim query = From q In db.SOCIOS
                    Where q.NUSO = NUSO
                    Select q
                Return query.ToList
            End Using
        End Function

        Public Function listar(ByVal filtro As String) As IEnumerable(Of SOCIOS)

            Using db As New syverexEntities
                ' Contains becomes a substring match on NOMB, so filtro "AN" matches both "JUAN"
                ' and "ANA".
                Dim query = From q In db.SOCIOS
                            Where q.NOMB.Contains(filtro)
                            Select q

                Return query.ToList
            End Using

        End Function


        Public Function tieneprestamo(ByVal nuso As Double) As Boolean

            Try

                Using db As New syverexEntities
                    ' The member counts as having a loan if any ALUMNOS row carries its NUSO. A
                    ' database error also returns False, so False does not tell "no loan" apart
                    ' from a failure.
                    Dim query = From q In db.ALUMNOS
                        Where q.NUSO = nuso
                        Select q

                    Dim count As Integer = query.Count
                    If count > 0 Then
                        Return True
                    Else
                        Return False
                    End If

                End Using

            Catch ex As Exception
                Return False
            End Try

        End Function

        Public Function listar_historico(ByVal nuso As Integer) As IEnumerable(Of sphistoricoprestamos1_Result)
            Using db As New syverexEntities
                ' Unlike the other lookups, nuso is an Integer here. "S" is passed through to the
                ' procedure unchanged.
                Return db.sphistoricoprestamos1(nuso, "S").ToList
            End Using
        End Function

        Public Function listar_alfabetica(ByVal sociodesde As String, ByVal sociohasta As String, ByVal tiporeporte As String, ByVal fechatope As Date?) As IEnumerable(Of splistaalfabeticasocios_Result)
            Using db As New syverexEntities
                ' The three list reports take the same four arguments and pass them to their
                ' procedures as given. fechatope may be Nothing.
                Return db.splistaalfabeticasocios(sociodesde, sociohasta, tiporeporte, fechatope).ToList
            End Using
        End Function

        Public Function listar_conprestamo(ByVal sociodesde As String, ByVal sociohasta As String, ByVal tiporeporte As String, ByVal fechatope As Date?) As IEnumerable(Of splistasconprestamosocios_Result)
            Using db As New syverexEntities
                Return db.splistasconprestamosocios(sociodesde, sociohasta, tiporeporte, fechatope).ToList
            End Using
        End Function

        Public Function listar_baja(ByVal sociodesde As String, ByVal sociohasta As String, ByVal tiporeporte As String, ByVal fechatope As Date?) As IEnumerable(Of splistabajasocios_Result)
            Using db As New syverexEntities
                Return db.splistabajasocios(sociodesde, sociohasta, tiporeporte, fechatope).ToList
            End Using
        End Function

        Public Function modificar(ByVal anterior As SOCIOS, ByVal nuevo As SOCIOS) As Boolean
            Try
                Using db As New syverexEntities
                    ' The row is found by anterior.NUSO, and fifteen fields are copied from nuevo
                    ' onto the tracked entity, so NUSO itself never changes. If no row matches,
                    ' query is Nothing, the first assignment throws, and the method returns False.
                    Dim query = (From q In db.SOCIOS
                        Where q.NUSO = anterior.NUSO
                        Select q).SingleOrDefault()

                    query.ADUL = nuevo.ADUL
                    query.ALTA = nuevo.ALTA
                    query.APEL = nuevo.APEL
                    query.CARN = nuevo.CARN
                    query.CODI = nuevo.CODI
                    query.DIRE = nuevo.DIRE
                    query.EMAIL = nuevo.EMAIL
                    query.foto = nuevo.foto
                    query.NCTO = nuevo.NCTO
                    query.NOMB = nuevo.NOMB
                    query.OBSE = nuevo.OBSE
                    query.SANC = nuevo.SANC
                    query.TELE = nuevo.TELE
                    query.USARE = nuevo.USARE
                    query.VARO = nuevo.VARO

                    db.SaveChanges()

                    Return True

                End Using


            Catch ex As Exception
                Return False
            End Try

        End Function


        Public Function existe(ByVal nuso As Double) As Boolean
            Try
                Using db As New syverexEntities
                    Dim query = From q In db.SOCIOS
                        Where q.NUSO = nuso
                        Select q

                    Dim count As Integer = query.Count
                    If count > 0 Then
                        Return True
                    Else
                        Return False
                    End If

                End Using

            Catch ex As Exception
                Return False
            End Try

        End Function

        Public Function insertar(ByVal nuevo As SOCIOS) As Double

            Try
                Using db As New syverexEntities
                    ' proximo runs in its own context before this one saves, and its Long result
                    ' is widened to Double.
                    Dim id As Double = proximo()
                    nuevo.NUSO = id
                    ' ALTA is always replaced with today's date, whatever the caller put in it.
                    nuevo.ALTA = Now.Date
                    db.SOCIOS.Add(nuevo)
                    db.SaveChanges()
                    Return id
                End Using
            Catch ex As Exception

            End Try

            ' Reached only after an exception, so 0 marks a failed insert.
            Return 0


        End Function

        Public Function eliminar(nuso As Double) As Boolean
            Try
                Using db As New syverexEntities
                    Dim query = (From q In db.SOCIOS
                        Where q.NUSO = nuso
                        Select q).SingleOrDefault()

                    ' A missing member leaves query as Nothing, which Remove rejects with an
                    ' exception. The Catch rethrows it, so the caller sees the error instead of
                    ' False.
                    db.SOCIOS.Remove(query)


                    db.SaveChanges()


                    Return True

                End Using

            Catch ex As Exception
                Throw

            End Try
        End Function

        ''' <summary>
        ''' Devuelve el próximo ID de la tabla SOCIOS calculándolo como el máximo actual más uno.
        ''' </summary>
        ''' <returns>Próximo ID libre o 0 en caso de error</returns>
        Public Function proximo() As Long
            Try
                Using db As New syverexEntities
                    ' The empty-table case is handled first because Max over no rows throws. With
                    ' rows whose largest NUSO is 57, the result is 58.
                    If Not db.SOCIOS.Any() Then Return 1
                    Dim maximo = (From q In db.SOCIOS
                          Select q).Max(Function(x) x.NUSO)
                    Return (maximo + 1)
                End Using

            Catch ex As Exception

            End Try
            Return 0
        End Function

        Public Function cantidadSocios() As Long
            Try
                Using db As New syverexEntities

                    Dim query = From q In db.SOCIOS
                    Select q

                    ' Rows with NUSO 0 are not counted.
                    Dim count = query.Count(Function(x) x.NUSO <> 0)
                    If count = Nothing Then
                        count = 0
                    End If

                    Return count
                End Using

            Catch ex As Exception

            End Try
            ' Nothing converted to Long is 0, so a failure reports zero members.
            Return Nothing
        End Function

        ''' <summary>
        ''' Overdue loans of every member at the date (a short date string), each row with the
        ''' paragraphs of the letter template numo.
        ''' </summary>
        Public Function listar_reclamacion(ByVal numo As Double, ByVal fecha As String) As IEnumerable(Of spreclamacion_Result)
            Using db As New syverexEntities
                Dim query = From q In db.spreclamacion(Nothing, "todossocios", CInt(numo), CDate(fecha))
                            Select q
                Return query.ToList
            End Using
        End Function

        Public Function listar_reclamacion(ByVal nuso As Double, ByVal numo As Double, ByVal fecha As String) As IEnumerable(Of spreclamacion_Result)
            Using db As New syverexEntities
                ' The member key is sent as text, so 57 becomes "57", together with the "unsocio"
                ' mode.
                Dim query = From q In db.spreclamacion(CStr(nuso), "unsocio", CInt(numo), CDate(fecha))
                            Select q
                Return query.ToList
            End Using
        End Function
    End Class
End Class
