' Data access for the LIBROS table through the syverexEntities Entity Framework context. It lists
' FICH-flagged rows of the VLibros view in several sort orders, and deletes, updates, checks,
' inserts and duplicates LIBROS rows keyed by NULI. Every method opens its own context in a Using
' block, so entities passed in or returned are not tracked across calls. insertar and duplicar
' call proximo for the next key, which is computed in a separate context from the one that saves
' the row.
Imports System.Data.Entity.Validation
Imports datos

Partial Public Class dataAccessHandler
    Partial Public Class DALlIBROS

        ''' <summary>
        ''' ordenamiento selects the sort: 0 is unsorted, 1 is by AUTO, 12 is AUTO then TITU, 13 is
        ''' NUCO then TITU, and 14 is AUTO then AUT2. Any other value matches no branch, so
        ''' resultado stays Nothing and Nothing is returned.
        ''' </summary>
        Public Function listar_ficha(ByVal ordenamiento As Integer) As IEnumerable(Of VLibros)

            Using servidor As New syverexEntities
                Dim resultado As IEnumerable(Of VLibros)

                If ordenamiento = 0 Then

                    ' ToList materializes the rows before the Using block disposes the context, so
                    ' the caller can still enumerate them afterwards.
                    resultado = (From q In servidor.VLibros Where q.FICH = True Select q).ToList

                End If

                If ordenamiento = 1 Then

                    resultado = (From q In servidor.VLibros Where q.FICH = True Order By q.AUTO Select q).ToList

                End If

                If ordenamiento = 12 Then

                    resultado = (From q In servidor.VLibros Where q.FICH = True Order By q.AUTO, q.TITU Select q).ToList

                End If

                If ordenamiento = 13 Then

                    resultado = (From q In servidor.VLibros Where q.FICH = True Order By q.NUCO, q.TITU Select q).ToList

                End If

                If ordenamiento = 14 Then

                    resultado = (From q In servidor.VLibros Where q.FICH = True Order By q.AUTO, q.AUT2 Select q).ToList

                End If

                Return resultado
            End Using

        End Function

        ''' <summary>
        ''' SingleOrDefault yields Nothing when no row has this NULI and throws when more than one
        ''' does. Any exception is rethrown, so True means the delete was saved.
        ''' </summary>
        Public Function eliminar(ByVal nuli As Double) As Boolean
            Try

                '' el servidor y el dataset se liberan una vez que se ejecuta esta linea
                Using servidor As New syverexEntities
                    ''''  EF versión 6.1
                    Dim resultado = (From q In servidor.LIBROS Where q.NULI = nuli Select q).SingleOrDefault
                    servidor.LIBROS.Remove(resultado)
                    servidor.SaveChanges()
                    Return True
                End Using

            Catch ex As Exception
                ' Throw without an argument rethrows the same exception with its original stack
                ' trace.
                Throw
            End Try
        End Function

        Public Function modificarCDU(anteriorCDU As String, nuevoCDU As String) As Boolean
            Try

                '' el servidor y el dataset se liberan una vez que se ejecuta esta linea 
                Using servidor As New syverexEntities
                    '  linq 2 entity  EF versión 6.1 

                    Dim LIBROS = (From q In servidor.LIBROS Where q.NUCO = anteriorCDU Select q).ToList
                    ' Every row whose NUCO equals anteriorCDU receives nuevoCDU. SaveChanges runs
                    ' once per row, so if a later save throws, the rows before it are already
                    ' stored.
                    For Each aLIBROS In LIBROS
                        aLIBROS.NUCO = nuevoCDU
                        servidor.SaveChanges()
                    Next
                    Return True
                End Using


            Catch ex As Exception
                Throw
            End Try
        End Function

        Public Function modificarReferenc(anteriorReferencia As String, nuevaReferencia As String) As Boolean
            Try

                Using servidor As New syverexEntities
                    ' The change is done by the spcambiarcl_ref stored procedure mapped on the
                    ' context. Its result is not read, so True only means the call did not throw.
                    servidor.spcambiarcl_ref(anteriorReferencia, nuevaReferencia)
                    Return True
                End Using

            Catch ex As Exception
                Throw

            End Try

        End Function

        ''' <summary>
        ''' Only anterior.NULI is used, to find the stored row, and nuevo.NULI is ignored. If no row
        ''' is found, the assignments fail on Nothing; that exception, like any other, is caught and
        ''' the function returns False.
        ''' </summary>
        Public Function modificar(ByVal anterior As datos.LIBROS, ByVal nuevo As datos.LIBROS) As Boolean

            Try

                '' el servidor y el dataset se liberan una vez que se ejecuta esta linea
                Using servidor As New syverexEntities

                    ''''' EF version 6.1
                    Dim resultado = (From q In servidor.LIBROS Where q.NULI = anterior.NULI Select q).SingleOrDefault

                    resultado.ADAP = nuevo.ADAP
                    resultado.TITU = nuevo.TITU
                    resultado.TIT1 = nuevo.TIT1
                    resultado.TAMA = nuevo.TAMA
                    resultado.SOLI = nuevo.SOLI
                    resultado.ADAP = nuevo.ADAP
                    resultado.ANOP = nuevo.ANOP
                    resultado.AUT1 = nuevo.AUT1
                    resultado.AUT2 = nuevo.AUT2
                    resultado.CIUD = nuevo.CIUD
                    resultado.COLE = nuevo.COLE
                    resultado.CONS = nuevo.CONS
                    resultado.DESI = nuevo.DESI
                    resultado.EDIT = nuevo.EDIT
                    resultado.FICH = nuevo.FICH
                    resultado.FORM = nuevo.FORM
                    resultado.FOTO = nuevo.FOTO
                    resultado.GENE = nuevo.GENE
                    resultado.IDIO = nuevo.IDIO
                    resultado.ISBN = nuevo.ISBN
                    resultado.LETI = nuevo.LETI
                    resultado.OBSE = nuevo.OBSE
                    resultado.PAGI = nuevo.PAGI
                    resultado.PUBL = nuevo.PUBL
                    resultado.SIGL = nuevo.SIGL
                    resultado.SOLI = nuevo.SOLI
                    resultado.TAMA = nuevo.TAMA
                    resultado.TIPO = nuevo.TIPO
                    resultado.TORI = nuevo.TORI
                    resultado.TRAD = nuevo.TRAD
                    resultado.UBIC = nuevo.UBIC
                    resultado.VALO = nuevo.VALO
                    resultado.VOLU = nuevo.VOLU
                    resultado.TIPO = nuevo.TIPO
                    resultado.IDCAL = nuevo.IDCAL
                    resultado.NOTA = nuevo.NOTA
                    resultado.EDIC = nuevo.EDIC
                    resultado.FORM1 = nuevo.FORM1
                    resultado.AUTO = nuevo.AUTO
                    resultado.NUCO = nuevo.NUCO
                    servidor.SaveChanges()

                    Return True
                End Using

            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Counts the rows having this NULI and returns True for one or more. If the query throws,
        ''' the empty Catch lets the function end without a Return, so it yields False.
        ''' </summary>
        Public Function existe(ByVal nuli As Double) As Boolean

            Try

                '' el servidor y el dataset se liberan una vez que se ejecuta esta linea
                Using servidor As New syverexEntities

                    '''' EF 6.1
                    Dim cantidad As Integer = (From q In servidor.LIBROS Where q.NULI = nuli Select q).Count

                    If cantidad > 0 Then
                        Return True
                    End If

                    Return False

                End Using

            Catch ex As Exception

            End Try

        End Function

        Public Function insertar(ByVal nuevo As datos.LIBROS) As Double
            Dim PK As Double
            Try
                '' el servidor y el dataset se liberan una vez que se ejecuta esta linea
                Using servidor As New syverexEntities

                    ' A NULI of 0 means no key was supplied, so proximo assigns one. Otherwise the
                    ' caller's key is kept; for example, a NULI of 57 is inserted and returned as
                    ' 57.
                    If nuevo.NULI = 0 Then
                        PK = proximo()
                        nuevo.NULI = PK
                    Else
                        PK = nuevo.NULI
                    End If

                    servidor.LIBROS.Add(nuevo)
                    servidor.SaveChanges()

                    Return PK

                End Using

            Catch eValidacion As DbEntityValidationException

                ' Each validation error wraps the previous exception in a new
                ' InvalidOperationException with the message "entity:error". The thrown exception
                ' therefore carries the last error, and its InnerException chain leads back to the
                ' original DbEntityValidationException.
                Dim e As Exception = eValidacion

                For Each eve In eValidacion.EntityValidationErrors

                    For Each ve In eve.ValidationErrors

                        Dim msj As String = String.Format("{0}:{1}", eve.Entry.Entity.ToString, ve.ErrorMessage)

                        e = New InvalidOperationException(msj, e)

                    Next

                Next

                Throw e

            End Try

        End Function

        ''' <summary>
        ''' The caller's entity is modified in place: it gets a fresh key from proximo and is added
        ''' as a new row, not saved over the row it was read from.
        ''' </summary>
        Public Function duplicar(ByVal anterior As datos.LIBROS) As Double
            Try

                '' el servidor y el dataset se liberan una vez que se ejecuta esta linea
                Using servidor As New syverexEntities
                    Dim PK As Double = proximo()
                    anterior.NULI = PK
                    ' The photo name is the new key padded with zeros to eight digits; for
                    ' example, key 1234 gives 00001234.gif.
                    anterior.FOTO = CInt(PK).ToString.PadLeft(8, "0") & ".gif"
                    servidor.LIBROS.Add(anterior)
                    servidor.SaveChanges()
                    Return PK
                End Using

            Catch ex As Exception

            End Try
            ' Reached only when an exception is swallowed, so 0 signals that nothing was saved.
            Return 0
        End Function


        ''' <summary>
        ''' Returns the highest stored NULI plus one; for example, a maximum of 40 gives 41. The
        ''' Double sum is converted to Long on return.
        ''' </summary>
        Public Function proximo() As Long
            Try

                '' el servidor y el dataset se liberan una vez que se ejecuta esta linea
                Using servidor As New syverexEntities

                    '''' EF versio 6.1

                    Dim PK As Double = (From q In servidor.LIBROS Select q).Max(Function(q) q.NULI)
                    Return PK + 1

                End Using

            Catch ex As Exception

            End Try
            ' If the Max query throws, 0 is returned. When insertar or duplicar receives that 0,
            ' it uses 0 as the new row's key.
            Return 0
        End Function
    End Class

End Class
