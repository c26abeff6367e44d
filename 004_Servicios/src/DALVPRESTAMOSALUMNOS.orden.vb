' Reads student loan records from the vprestamosalumnos view through a syverexEntities context.
' The records are filtered to a date range and sorted by one caller-chosen column. The nested
' DALVPRESTAMOSALUMNOS class keeps no state between calls. Each call to listar opens its own
' context, runs one query and returns the rows as a materialised list. The caller picks the
' filtered date column with tipoFiltro and the sort column with a four-letter code in
' ordenamiento.
Partial Public Class dataAccessHandler

    Partial Public Class DALVPRESTAMOSALUMNOS


        ''' <summary>
        ''' Both bounds are inclusive. If fdesde is later than fhasta, no row can pass the filter
        ''' and an empty list comes back. The result is Nothing only for an unrecognised sort code.
        ''' </summary>
        Public Function listar(ByVal fdesde As Date, ByVal fhasta As Date, ByVal tipoFiltro As String, ByVal ordenamiento As String) As IEnumerable(Of datos.vprestamosalumnos)

            ' The context is disposed at End Using. Every branch calls ToList before returning, so
            ' the query runs and the rows load while the context is still open. A deferred query
            ' returned from here would run only after disposal.
            Using bd As New datos.syverexEntities()

                ' Only the exact value "D" filters on FEDE. Any other tipoFiltro, including
                ' Nothing or an empty string, falls to the Else branch and filters on FEPE.
                If tipoFiltro = "D" Then
                    ' Each sort code is the name of the column it orders by, always ascending. The
                    ' filter column and the sort column are chosen independently, so filtering on
                    ' FEDE while sorting by FEPE is valid.
                    Select Case ordenamiento
                        Case "NOMB"
                            ' Inside a LINQ to Entities query the VB And is translated into a SQL
                            ' AND, so both comparisons run in the database. No rows are filtered
                            ' in memory.
                            Return (From q In bd.vprestamosalumnos
                                   Where q.FEDE >= fdesde And q.FEDE <= fhasta
                                   Order By q.NOMB
                                   Select q).ToList()
                        Case "CURS"
                            Return (From q In bd.vprestamosalumnos
                                   Where q.FEDE >= fdesde And q.FEDE <= fhasta
                                   Order By q.CURS
                                   Select q).ToList()
                        Case "NUSO"
                            Return (From q In bd.vprestamosalumnos
                                   Where q.FEDE >= fdesde And q.FEDE <= fhasta
                                   Order By q.NUSO
                                   Select q).ToList()
                        Case "FEDE"
                            Return (From q In bd.vprestamosalumnos
                                   Where q.FEDE >= fdesde And q.FEDE <= fhasta
                                   Order By q.FEDE
                                   Select q).ToList()
                        Case "FEPE"
                            Return (From q In bd.vprestamosalumnos
                                   Where q.FEDE >= fdesde And q.FEDE <= fhasta
                                   Order By q.FEPE
                                   Select q).ToList()
                        Case "TITU"
                            Return (From q In bd.vprestamosalumnos
                                   Where q.FEDE >= fdesde And q.FEDE <= fhasta
                                   Order By q.TITU
                                   Select q).ToList()
                        Case "NULI"
                            Return (From q In bd.vprestamosalumnos
                                   Where q.FEDE >= fdesde And q.FEDE <= fhasta
                                   Order By q.NULI
                                   Select q).ToList()
                    End Select
                Else
                    ' Same seven sort codes as the FEDE branch, filtering on FEPE instead.
                    Select Case ordenamiento
                        ' Sorting on a text column such as NOMB leaves the order of equal names to
                        ' the database, so rows with the same name can come back in any order.
                        Case "NOMB"
                            Return (From q In bd.vprestamosalumnos
                                   Where q.FEPE >= fdesde And q.FEPE <= fhasta
                                   Order By q.NOMB
                                   Select q).ToList()
                        Case "CURS"
                            Return (From q In bd.vprestamosalumnos
                                   Where q.FEPE >= fdesde And q.FEPE <= fhasta
                                   Order By q.CURS
                                   Select q).ToList()
                        Case "NUSO"
                            Return (From q In bd.vprestamosalumnos
                                   Where q.FEPE >= fdesde And q.FEPE <= fhasta
                                   Order By q.NUSO
                                   Select q).ToList()
                        Case "FEDE"
                            Return (From q In bd.vprestamosalumnos
                                   Where q.FEPE >= fdesde And q.FEPE <= fhasta
                                   Order By q.FEDE
                                   Select q).ToList()
                        Case "FEPE"
                            Return (From q In bd.vprestamosalumnos
                                   Where q.FEPE >= fdesde And q.FEPE <= fhasta
                                   Order By q.FEPE
                                   Select q).ToList()
                        Case "TITU"
                            Return (From q In bd.vprestamosalumnos
                                   Where q.FEPE >= fdesde And q.FEPE <= fhasta
                                   Order By q.TITU
                                   Select q).ToList()
                        Case "NULI"
                            ' Adding a sort code means adding a Case to both Select blocks. A code
                            ' present in only one block returns Nothing for the other tipoFiltro.
                            Return (From q In bd.vprestamosalumnos
                                   Where q.FEPE >= fdesde And q.FEPE <= fhasta
                                   Order By q.NULI
                                   Select q).ToList()
                    End Select
                End If
            End Using
            ' Reached only when ordenamiento matches none of the seven codes. The caller then gets
            ' Nothing, not an empty list.
            Return Nothing
        End Function


    End Class


End Class
