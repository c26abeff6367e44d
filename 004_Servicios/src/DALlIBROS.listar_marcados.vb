' Reads book data through a data context named syverexEntities, and each method opens its own
' context and closes it before returning. listar_marcados keeps the VLibros rows whose FICH is
' True and sorts them by one column chosen by an integer code. listar_historico returns the rows
' produced by sphistoricoprestamos1 for one nuli value. Both methods call ToList inside the Using
' block, so all rows are read before the context is disposed. The methods share no state and can
' be called in any order.
Imports datos

Partial Public Class dataAccessHandler
    Partial Public Class DALlIBROS

        ''' <summary>
        ''' Returns the rows of VLibros whose FICH is True, sorted ascending by the one column
        ''' chosen by ordenamiento (1 to 16). Only that key is used, so rows with equal keys come
        ''' back in no fixed order.
        ''' </summary>
        Public Function listar_marcados(ByVal ordenamiento As Integer) As IEnumerable(Of datos.VLibros)
            ' Returning from inside the Using block still disposes ctx. ToList in each branch runs
            ' the query first, so callers never hold a query tied to a closed context.
            Using ctx As New syverexEntities()
                ' Each branch repeats the same FICH filter and differs only in the sort key: for
                ' example, ordenamiento 7 sorts by VALO and 16 sorts by ISBN. OrderBy comes before
                ' ToList, so the sort is part of the query that gets run.
                If ordenamiento = 1 Then
                    Return ctx.VLibros.Where(Function(q) q.FICH = True).OrderBy(Function(q) q.AUTO).ToList()
                End If
                If ordenamiento = 2 Then
                    Return ctx.VLibros.Where(Function(q) q.FICH = True).OrderBy(Function(q) q.TITU).ToList()
                End If
                If ordenamiento = 3 Then
                    Return ctx.VLibros.Where(Function(q) q.FICH = True).OrderBy(Function(q) q.NUCO).ToList()
                End If
                If ordenamiento = 4 Then
                    Return ctx.VLibros.Where(Function(q) q.FICH = True).OrderBy(Function(q) q.UBIC).ToList()
                End If
                If ordenamiento = 5 Then
                    Return ctx.VLibros.Where(Function(q) q.FICH = True).OrderBy(Function(q) q.AUT1).ToList()
                End If
                If ordenamiento = 6 Then
                    Return ctx.VLibros.Where(Function(q) q.FICH = True).OrderBy(Function(q) q.TIT1).ToList()
                End If
                If ordenamiento = 7 Then
                    Return ctx.VLibros.Where(Function(q) q.FICH = True).OrderBy(Function(q) q.VALO).ToList()
                End If
                If ordenamiento = 8 Then
                    Return ctx.VLibros.Where(Function(q) q.FICH = True).OrderBy(Function(q) q.CIUD).ToList()
                End If
                If ordenamiento = 9 Then
                    Return ctx.VLibros.Where(Function(q) q.FICH = True).OrderBy(Function(q) q.EDIT).ToList()
                End If
                If ordenamiento = 10 Then
                    Return ctx.VLibros.Where(Function(q) q.FICH = True).OrderBy(Function(q) q.OBSE).ToList()
                End If
                If ordenamiento = 11 Then
                    Return ctx.VLibros.Where(Function(q) q.FICH = True).OrderBy(Function(q) q.NOTA).ToList()
                End If
                If ordenamiento = 12 Then
                    Return ctx.VLibros.Where(Function(q) q.FICH = True).OrderBy(Function(q) q.COLE).ToList()
                End If
                If ordenamiento = 13 Then
                    Return ctx.VLibros.Where(Function(q) q.FICH = True).OrderBy(Function(q) q.TIPO).ToList()
                End If
                If ordenamiento = 14 Then
                    Return ctx.VLibros.Where(Function(q) q.FICH = True).OrderBy(Function(q) q.NULI).ToList()
                End If
                If ordenamiento = 15 Then
                    Return ctx.VLibros.Where(Function(q) q.FICH = True).OrderBy(Function(q) q.SOLI).ToList()
                End If
                If ordenamiento = 16 Then
                    Return ctx.VLibros.Where(Function(q) q.FICH = True).OrderBy(Function(q) q.ISBN).ToList()
                End If
            End Using
            ' Reached only when ordenamiento is outside 1 to 16. Callers get Nothing, not an empty
            ' list.
            Return Nothing
        End Function

        ''' <summary>
        ''' Passes nuli and the fixed text "L" to sphistoricoprestamos1, then copies the result rows
        ''' into a list before ctx is disposed, so the returned sequence can still be read after the
        ''' method ends.
        ''' </summary>
        Public Function listar_historico(ByVal nuli As Integer) As IEnumerable(Of datos.sphistoricoprestamos1_Result)
            Using ctx As New syverexEntities()
                Return ctx.sphistoricoprestamos1(nuli, "L").ToList()
            End Using
        End Function

    End Class
End Class
