' Two nested classes read and change the CDU and CURSOS tables through Entity Framework. Each
' method opens its own syverexEntities context and disposes it before returning, so no context or
' tracked entity is carried from one call to the next. The list methods load their rows into
' memory before returning. Every other method reports its outcome as a Boolean and turns any
' exception into False, so a caller can't tell a missing row from a database failure.
Imports System.Data.Entity
Imports datos

Partial Public Class dataAccessHandler

    Partial Public Class DALCDU

        ''' <summary>
        ''' The filter is a substring match on MATE, and results are sorted by MATE. ToList runs the
        ''' query while the context is still open; a deferred query returned from here would fail
        ''' once the Using block disposes the context.
        ''' </summary>
        Public Function listaCDU(ByVal filtro As String) As IEnumerable(Of CDU)
            Using contexto As syverexEntities = New syverexEntities()
                Dim query As IEnumerable(Of CDU) = contexto.CDU.Where(Function(q) q.MATE.Contains(filtro)).OrderBy(Function(q) q.MATE).Select(Function(q) q).ToList()

                Return query

            End Using
        End Function
        Public Function eliminarCDU(ByVal nuco As String, ByVal MATE As String) As Boolean
            Try
                Using contexto As syverexEntities = New syverexEntities()
                    ' If two rows match, SingleOrDefault throws. If no row matches, elCdu is
                    ' Nothing and Remove throws. Either way the Catch makes the method return
                    ' False.
                    Dim elCdu As CDU = contexto.CDU.Where(Function(q) q.NUCO = nuco And q.MATE = MATE).Select(Function(q) q).SingleOrDefault()
                    contexto.CDU.Remove(elCdu)
                    contexto.SaveChanges()
                    Return True

                End Using
            Catch ex As Exception
            End Try

            Return False
        End Function
        Public Function modificarCDU(ByVal oldCDU As CDU, ByVal newCDU As CDU) As Boolean
            Try
                Using contexto As syverexEntities = New syverexEntities()
                    ' The change is made by the stored procedure spmodificarcdu, which receives
                    ' the old NUCO and MATE and the new ones. True only means the call raised no
                    ' exception, not that any row changed.
                    contexto.spmodificarcdu(oldCDU.NUCO, oldCDU.MATE, newCDU.NUCO, newCDU.MATE)
                    Return True

                End Using
            Catch ex As Exception
            End Try

            Return False
        End Function

        Public Function existeCDU(ByVal nuco As String, ByVal MATE As String) As Boolean
            Try
                Using contexto As syverexEntities = New syverexEntities()

                    ' Count runs in the database, and any result above zero counts as existing.
                    ' For example, two matching rows still give True.
                    Dim existe As Integer = contexto.CDU.Where(Function(q) q.NUCO = nuco And q.MATE = MATE).Select(Function(q) q).Count()

                    If existe > 0 Then
                        Return True
                    Else
                        Return False
                    End If

                End Using
            Catch ex As Exception

            End Try

            Return False
        End Function
        Public Function insertarCDU(ByVal nuco As String, ByVal mate As String) As Boolean
            Try

                Using contexto As syverexEntities = New syverexEntities()

                    Dim nuevoCdu As CDU = New CDU()
                    nuevoCdu.MATE = mate
                    nuevoCdu.NUCO = nuco

                    ' The row is written only when SaveChanges runs. A database constraint failure
                    ' throws there and yields False.
                    contexto.CDU.Add(nuevoCdu)
                    contexto.SaveChanges()
                    Return True
                End Using

            Catch ex As Exception
            End Try
            Return False
        End Function
    End Class


    Partial Public Class DALCURSOS
        ''' <summary>
        ''' This overload returns every course sorted by OCUP; the one below narrows the list with a
        ''' substring match on OCUP.
        ''' </summary>
        Public Function listaCURSOS() As IEnumerable(Of CURSOS)
            Using contexto As syverexEntities = New syverexEntities()

                Dim query As IEnumerable(Of CURSOS) = (From c In contexto.CURSOS
                                                         Order By c.OCUP
                                                         Select c).ToList()

                Return query

            End Using
        End Function
        Public Function listaCURSOS(ByVal filtro As String) As IEnumerable(Of CURSOS)
            Using contexto As syverexEntities = New syverexEntities()
                Dim query As IEnumerable(Of CURSOS) = contexto.CURSOS.Where(Function(q) q.OCUP.Contains(filtro)).OrderBy(Function(q) q.OCUP).Select(Function(q) q).ToList()

                Return query

            End Using
        End Function
        Public Function eliminarCURSO(ByVal nucu As Integer) As Boolean
            Try
                Using contexto As syverexEntities = New syverexEntities()
                    ' Behaves like eliminarCDU: a missing row or several rows with the same NUCU
                    ' throw, which yields False.
                    Dim eldato As CURSOS = contexto.CURSOS.Where(Function(q) q.NUCU = nucu).Select(Function(q) q).SingleOrDefault()
                    contexto.CURSOS.Remove(eldato)
                    contexto.SaveChanges()
                    Return True
                End Using
            Catch ex As Exception
            End Try

            Return False
        End Function
        Public Function modificarCCURSO(ByVal oldCURSO As CURSOS, ByVal newCURSO As CURSOS) As Boolean
            Try
                Using contexto As syverexEntities = New syverexEntities()
                    ' eldato is tracked by the context, so SaveChanges writes only the OCUP and
                    ' SIN assignments, and newCURSO.NUCU is ignored. If no row matches, eldato is
                    ' Nothing, the assignment throws, and the result is False.
                    Dim eldato As CURSOS = contexto.CURSOS.Where(Function(q) q.NUCU = oldCURSO.NUCU).Select(Function(q) q).SingleOrDefault()
                    eldato.OCUP = newCURSO.OCUP
                    eldato.SIN = newCURSO.SIN

                    contexto.SaveChanges()
                    Return True
                End Using
            Catch ex As Exception
            End Try

            Return False
        End Function
        Public Function existe(ByVal nucu As Integer) As Boolean
            Try
                Using contexto As syverexEntities = New syverexEntities()

                    ' Returns True when any CURSOS row has this NUCU, using the same count check
                    ' as existeCDU.
                    Dim cantidad As Integer = contexto.CURSOS.Where(Function(q) q.NUCU = nucu).Select(Function(q) q).Count()
                    If cantidad > 0 Then
                        Return True
                    Else
                        Return False
                    End If

                End Using
            Catch ex As Exception
            End Try
            Return False
        End Function

    End Class


End Class
