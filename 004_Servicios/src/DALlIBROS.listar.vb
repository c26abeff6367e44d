' Returns VLibros rows whose NULI lies in an inclusive range, sorted by a column chosen by a
' numeric code, or Nothing for an unknown code.
Imports System.Data.Entity
Imports datos

Partial Public Class dataAccessHandler

    Partial Public Class DALlIBROS
        Public Function listar(NULIdesde As Double, NULIhasta As Double, ordenamiento As Integer) As IEnumerable(Of VLibros)

            ' Each branch calls ToList so the query runs before the context is disposed at End
            ' Using.
            Using dbContext As New syverexEntities

                ' Codes 1 to 4 sort by NULI, AUTO, TITU and GENE; e.g. range 10 to 20 with code 3
                ' gives rows with NULI 10 through 20 ordered by TITU.
                If ordenamiento = 1 Then
                    Return dbContext.VLibros.Where(Function(q) q.NULI >= NULIdesde And q.NULI <= NULIhasta).OrderBy(Function(q) q.NULI).ToList
                End If

                If ordenamiento = 2 Then
                    Return dbContext.VLibros.Where(Function(q) q.NULI >= NULIdesde And q.NULI <= NULIhasta).OrderBy(Function(q) q.AUTO).ToList
                End If

                If ordenamiento = 3 Then
                    Return dbContext.VLibros.Where(Function(q) q.NULI >= NULIdesde And q.NULI <= NULIhasta).OrderBy(Function(q) q.TITU).ToList
                End If

                If ordenamiento = 4 Then
                    Return dbContext.VLibros.Where(Function(q) q.NULI >= NULIdesde And q.NULI <= NULIhasta).OrderBy(Function(q) q.GENE).ToList
                End If

            End Using

            ' Callers get Nothing, not an empty list, when ordenamiento is outside 1 to 4.
            Return Nothing
        End Function

    End Class

End Class
