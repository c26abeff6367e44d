' Data access routines, each opening its own syverexEntities context in a Using block, so no state
' is shared between calls. DALConexionUsuarios adds, removes, counts and checks rows of
' conexionusuarios, and it gets a user's id from DALUSUARIO before it writes or deletes a row for
' that user. Its write and delete methods catch every exception and return False instead of
' raising it. The list classes read views, a database function result and the CDU table, and they
' call ToList before the context is disposed so callers can enumerate the results afterwards.
Imports System.Data.Entity.Infrastructure
Imports System.Data.Entity

Partial Public Class dataAccessHandler

    Public Class DALConexionUsuarios
        ''' <summary>
        ''' Adds one connection row built from the user's id, the timestamp value, the machine name
        ''' and the process id. It returns True only once SaveChanges completes, and False if the
        ''' lookup, the Add or the save throws.
        ''' </summary>
        Public Function insertar(ByVal username As String, ByVal fecha As Long, ByVal maquina As String, ByVal idproceso As Integer) As Boolean
            Try
                Using dbEntities As New datos.syverexEntities

                    Dim DALUSUARIO As New dataAccessHandler.DALUSUARIO
                    Dim conexion As New datos.conexionusuarios
                    ' DALUSUARIO does this lookup through its own instance, and the row stores
                    ' whatever id it returns.
                    Dim idusuario As Integer = DALUSUARIO.idusuario(username)
                    conexion.idusuario = idusuario
                    conexion.logdatetime = fecha
                    conexion.nombremaquina = maquina
                    conexion.idproceso = idproceso
                    dbEntities.conexionusuarios.Add(conexion)
                    dbEntities.SaveChanges()
                    Return True

                End Using

            Catch ex As Exception
            End Try
            Return False
        End Function
        ''' <summary>
        ''' Removes the single connection row that matches both the user's id and the process id.
        ''' </summary>
        Public Function eliminar(ByVal username As String, ByVal idproceso As Long) As Boolean
            Try
                Using dbEntities As New datos.syverexEntities

                    Dim DALUSUARIO As New dataAccessHandler.DALUSUARIO
                    Dim conexion As datos.conexionusuarios
                    Dim idusuario As Integer = DALUSUARIO.idusuario(username)
                    ' SingleOrDefault throws if several rows match, and with no match conexion is
                    ' Nothing, which Remove rejects. Both cases end in the Catch, so the method
                    ' returns False.
                    conexion = (From q In dbEntities.conexionusuarios
                                Where q.idusuario = idusuario _
                                And q.idproceso = idproceso
                                Select q).SingleOrDefault
                    dbEntities.conexionusuarios.Remove(conexion)
                    dbEntities.SaveChanges()
                    Return True

                End Using

            Catch ex As Exception
            End Try
            Return False
        End Function
        ''' <summary>
        ''' Deletes every connection row for one machine. With no matching rows RemoveRange gets an
        ''' empty list, SaveChanges has nothing to write, and the result is still True.
        ''' </summary>
        Public Function eliminar(ByVal nombremaquina As String) As Boolean
            Try
                Using dbEntities As New datos.syverexEntities
                    Dim conexiones As List(Of datos.conexionusuarios) = (From q In dbEntities.conexionusuarios
                                                           Where q.nombremaquina = nombremaquina
                                                           Select q).ToList
                    dbEntities.conexionusuarios.RemoveRange(conexiones)
                    dbEntities.SaveChanges()
                    Return True

                End Using

            Catch ex As Exception
            End Try
            Return False
        End Function
        ''' <summary>
        ''' Empties conexionusuarios by loading all of its rows and removing them in a single
        ''' SaveChanges.
        ''' </summary>
        Public Function eliminar() As Boolean
            Try
                Using dbEntities As New datos.syverexEntities

                    Dim conexiones As List(Of datos.conexionusuarios) = (From q In dbEntities.conexionusuarios
                                                                         Select q).ToList


                    dbEntities.conexionusuarios.RemoveRange(conexiones)
                    dbEntities.SaveChanges()
                    Return True

                End Using

            Catch ex As Exception

            End Try
            Return False
        End Function
        Public Function cantidadconectados() As Integer
            Try
                Using dbEntities As New datos.syverexEntities
                    Dim cantidad As Integer = (From q In dbEntities.conexionusuarios
                                               Select q).Count
                    Return cantidad

                End Using

            Catch ex As Exception
                ' Nothing converts to 0 for an Integer, so a failed count returns the same value
                ' as an empty table.
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Reports whether any connection row exists for this machine and process pair.
        ''' </summary>
        Public Function existeconexion(ByVal nombremaquina As String, ByVal idproceso As Long) As Boolean
            Try
                Using dbEntities As New datos.syverexEntities
                    Dim cantidad As Integer = (From q In dbEntities.conexionusuarios
                                               Where q.nombremaquina = nombremaquina _
                                               And q.idproceso = idproceso
                                               Select q).Count
                    ' Comparing an Integer with Nothing compares it with 0, so this test reduces
                    ' to cantidad > 0. For example, 2 matches give True and 0 matches give False.
                    If cantidad <> Nothing AndAlso cantidad > 0 Then
                        Return True
                    Else
                        Return False
                    End If
                End Using

            Catch ex As Exception

            End Try
            ' Reached only when the query throws.
            Return False
        End Function

    End Class
    Public Class DALficheros
        ''' <summary>
        ''' Reads the whole VLibrosPrestamos view into memory, then copies NULI, AUTO, TITU and
        ''' Prestado into splistalibrosprestados_Result objects. This makes the overload return the
        ''' same element type as the filtered one.
        ''' </summary>
        Public Function listaLibrosPrestamos() As IEnumerable(Of datos.splistalibrosprestados_Result)
            Using dbentities As New datos.syverexEntities
                Dim lista As List(Of datos.VLibrosPrestamos)
                lista = (From q In dbentities.VLibrosPrestamos
                         Select q).ToList

                Return (From q In lista Select New datos.splistalibrosprestados_Result With {.NULI = q.NULI, .AUTO = q.AUTO, .TITU = q.TITU, .Prestado = q.Prestado}).ToList

            End Using
        End Function
        ''' <summary>
        ''' Passes both arguments unchanged to splistalibrosprestados and returns its rows as a
        ''' list. Any filtering happens inside that database call.
        ''' </summary>
        Public Function listaLibrosPrestamos(ByVal campobusqueda As String, ByVal filtro As String) As IEnumerable(Of datos.splistalibrosprestados_Result)
            Using dbentities As New datos.syverexEntities
                Dim lista As List(Of datos.splistalibrosprestados_Result)
                lista = (From q In dbentities.splistalibrosprestados(campobusqueda, filtro) _
                         Select q).ToList

                Return lista

            End Using
        End Function

    End Class
    Public Class DALVlibrosReservados
        ''' <summary>
        ''' Returns every row of the VLibrosreservados view.
        ''' </summary>
        Public Function listar() As IEnumerable(Of datos.VLibrosreservados)
            Using dbentities As New datos.syverexEntities
                Dim lista As List(Of datos.VLibrosreservados)
                lista = (From q In dbentities.VLibrosreservados
                         Select q).ToList

                Return lista

            End Using
        End Function
        ''' <summary>
        ''' Returns the reservations for one NULI value, matched by exact equality on a Double.
        ''' </summary>
        Public Function listar(ByVal NULI As Double) As IEnumerable(Of datos.VLibrosreservados)
            Using dbentities As New datos.syverexEntities
                Dim lista As List(Of datos.VLibrosreservados)
                lista = (From q In dbentities.VLibrosreservados
                         Where q.NULI = NULI
                         Select q).ToList


                Return lista

            End Using
        End Function
        ''' <summary>
        ''' Works like listar(NULI) but filters on NUSO instead.
        ''' </summary>
        Public Function listarS(ByVal NUSO As Double) As IEnumerable(Of datos.VLibrosreservados)
            Using dbentities As New datos.syverexEntities
                Dim lista As List(Of datos.VLibrosreservados)
                lista = (From q In dbentities.VLibrosreservados
                         Where q.NUSO = NUSO
                         Select q).ToList


                Return lista

            End Using
        End Function

    End Class
    Partial Public Class DALCDU
        ''' <summary>
        ''' Returns all CDU rows, in no order set by this code.
        ''' </summary>
        Public Function listaCDU() As IEnumerable(Of datos.CDU)
            Using dbentities As New datos.syverexEntities
                Dim lista As List(Of datos.CDU)
                lista = (From q In dbentities.CDU
                         Select q).ToList

                Return lista

            End Using
        End Function
        ''' <summary>
        ''' Sorts by MATE when orden is exactly 4 and by NUCO for any other value. For example,
        ''' orden 4 sorts by MATE, while orden 0 or 1 sorts by NUCO.
        ''' </summary>
        Public Function listaCDU(ByVal orden As Integer) As IEnumerable(Of datos.CDU)
            Using dbentities As New datos.syverexEntities
                Dim lista As IEnumerable(Of datos.CDU)
                If orden = 4 Then
                    ' The rows are sorted in the database, loaded with ToList, then sorted again
                    ' in memory. The result is a deferred sequence over the loaded list, so it can
                    ' still be enumerated after the context is disposed.
                    lista = (From q In dbentities.CDU.OrderBy(Function(q) q.MATE).ToList
                             Select q).OrderBy(Function(q) q.MATE)

                Else
                    ' Sorted by NUCO in the database and materialized before the context closes.
                    lista = (From q In dbentities.CDU.OrderBy(Function(q) q.NUCO).ToList
                             Select q).ToList
                End If


                Return lista

            End Using
        End Function
    End Class
End Class
