' Supplies lookup lists for a catalogue screen and reads or writes menu and user records, each
' through a class nested in dataAccessHandler. Five classes return fixed lists built in code. In
' those lists COLU holds a column code or operator, NOMB holds the label shown to the user, and
' NURE, where set, numbers the entry. DALMENU and DALUSUARIO query syverexEntities instead. Every
' method opens and disposes its own context, so query results are turned into lists with ToList
' before the Using block closes.
Imports datos
Imports datos.custom


Partial Public Class dataAccessHandler

    Partial Public Class DALCAMPOSSELECCION

        ''' <summary>
        ''' Builds a new list on each call with 17 selectable fields. Here NURE runs 1 to 17 in the
        ''' same order as the list, so the NURE of an entry is its zero-based index plus one.
        ''' </summary>
        Public Function listar() As IEnumerable(Of CAMPOSSELECCION)

            Using db As New syverexEntities

                Dim q As New List(Of CAMPOSSELECCION)

                q.Add(New CAMPOSSELECCION With {.NURE = 1, .COLU = "AUTO", .NOMB = "Autor"})
                q.Add(New CAMPOSSELECCION With {.NURE = 2, .COLU = "TITU", .NOMB = "Titulo"})
                q.Add(New CAMPOSSELECCION With {.NURE = 3, .COLU = "NUCO", .NOMB = "CDU"})
                q.Add(New CAMPOSSELECCION With {.NURE = 4, .COLU = "UBIC", .NOMB = "Ubicación"})
                q.Add(New CAMPOSSELECCION With {.NURE = 5, .COLU = "AUT1", .NOMB = "Segundo Autor"})
                q.Add(New CAMPOSSELECCION With {.NURE = 6, .COLU = "TIT1", .NOMB = "Subtitulo"})
                q.Add(New CAMPOSSELECCION With {.NURE = 7, .COLU = "CIUD", .NOMB = "Publicado en"})
                q.Add(New CAMPOSSELECCION With {.NURE = 8, .COLU = "EDIT", .NOMB = "Editorial"})
                q.Add(New CAMPOSSELECCION With {.NURE = 9, .COLU = "ISBN", .NOMB = "ISBN"})
                q.Add(New CAMPOSSELECCION With {.NURE = 10, .COLU = "OBSE", .NOMB = "Observaciones"})
                q.Add(New CAMPOSSELECCION With {.NURE = 11, .COLU = "NOTA", .NOMB = "Notas"})
                q.Add(New CAMPOSSELECCION With {.NURE = 12, .COLU = "COLE", .NOMB = "Colección"})
                q.Add(New CAMPOSSELECCION With {.NURE = 13, .COLU = "NULI", .NOMB = "Número de Registro"})
                q.Add(New CAMPOSSELECCION With {.NURE = 14, .COLU = "IDIO", .NOMB = "Idioma"})
                q.Add(New CAMPOSSELECCION With {.NURE = 15, .COLU = "VALO", .NOMB = "Valoracion"})
                q.Add(New CAMPOSSELECCION With {.NURE = 16, .COLU = "REFE", .NOMB = "Referencia"})
                q.Add(New CAMPOSSELECCION With {.NURE = 17, .COLU = "PUBL", .NOMB = "Adecuado para"})

                Return q
            End Using

        End Function

    End Class

    Public Class DALCAMPOSORDEN
        ''' <summary>
        ''' Returns 16 sort fields. NURE numbering is local to this list: VALO takes 7 here, so CIUD
        ''' is 8, while the selection list gives CIUD 7.
        ''' </summary>
        Public Function listar() As IEnumerable(Of CAMPOSORDEN)

            Using db As New syverexEntities

                Dim q As New List(Of CAMPOSORDEN)

                q.Add(New CAMPOSORDEN With {.NURE = 1, .COLU = "AUTO", .NOMB = "Autor"})
                q.Add(New CAMPOSORDEN With {.NURE = 2, .COLU = "TITU", .NOMB = "Titulo"})
                q.Add(New CAMPOSORDEN With {.NURE = 3, .COLU = "NUCO", .NOMB = "CDU"})
                q.Add(New CAMPOSORDEN With {.NURE = 4, .COLU = "UBIC", .NOMB = "Ubicación"})
                q.Add(New CAMPOSORDEN With {.NURE = 5, .COLU = "AUT1", .NOMB = "Segundo Autor"})
                q.Add(New CAMPOSORDEN With {.NURE = 6, .COLU = "TIT1", .NOMB = "Subtitulo"})
                q.Add(New CAMPOSORDEN With {.NURE = 7, .COLU = "VALO", .NOMB = "Valoración"})
                q.Add(New CAMPOSORDEN With {.NURE = 8, .COLU = "CIUD", .NOMB = "Publicado en"})
                q.Add(New CAMPOSORDEN With {.NURE = 9, .COLU = "EDIT", .NOMB = "Editorial"})
                ' ISBN is added tenth but carries NURE 16. From this point on, NURE equals the
                ' zero-based index, so OBSE at index 10 has NURE 10. Callers must therefore find
                ' an entry by its NURE value, not by its position.
                q.Add(New CAMPOSORDEN With {.NURE = 16, .COLU = "ISBN", .NOMB = "ISBN"})
                q.Add(New CAMPOSORDEN With {.NURE = 10, .COLU = "OBSE", .NOMB = "Observaciones"})
                q.Add(New CAMPOSORDEN With {.NURE = 11, .COLU = "NOTA", .NOMB = "Notas"})
                q.Add(New CAMPOSORDEN With {.NURE = 12, .COLU = "COLE", .NOMB = "Colección"})
                q.Add(New CAMPOSORDEN With {.NURE = 13, .COLU = "TIPO", .NOMB = "Tipo de documento"})
                q.Add(New CAMPOSORDEN With {.NURE = 14, .COLU = "NULI", .NOMB = "Número de Registro"})
                q.Add(New CAMPOSORDEN With {.NURE = 15, .COLU = "SOLI", .NOMB = "Fecha de alta"})

                Return q
            End Using

        End Function
    End Class

    Public Class DALCAMPOSBUSQUEDA
        ''' <summary>
        ''' Returns 23 searchable fields. Several NOMB labels join alternative names with slashes
        ''' because one column serves several kinds of document.
        ''' </summary>
        Public Function listar() As IEnumerable(Of CAMPOSBUSQUEDA)

            Using db As New syverexEntities

                Dim q As New List(Of CAMPOSBUSQUEDA)

                q.Add(New CAMPOSBUSQUEDA With {.NURE = 1, .COLU = "TITU", .NOMB = "Titulo"})
                q.Add(New CAMPOSBUSQUEDA With {.NURE = 2, .COLU = "TIT1", .NOMB = "Subtitulo/Titulo de la Obra/Tema de Portada"})
                q.Add(New CAMPOSBUSQUEDA With {.NURE = 3, .COLU = "TORI", .NOMB = "Titulo Original"})

                q.Add(New CAMPOSBUSQUEDA With {.NURE = 4, .COLU = "AUTO", .NOMB = "Autor/Director/Artista/Compositor/Volumen, Número y Fecha"})
                q.Add(New CAMPOSBUSQUEDA With {.NURE = 5, .COLU = "AUT1", .NOMB = "Segundo Autor/Reparto/Otros Artistas"})
                q.Add(New CAMPOSBUSQUEDA With {.NURE = 6, .COLU = "AUT2", .NOMB = "Tercer Autor/Música/Orquesta"})
                q.Add(New CAMPOSBUSQUEDA With {.NURE = 7, .COLU = "TRAD", .NOMB = "Traductor/Guión/Realizador"})
                q.Add(New CAMPOSBUSQUEDA With {.NURE = 8, .COLU = "EDIT", .NOMB = "Editorial/Productora/Sello Discográfico"})

                ' This COLU is not a single column code but an expression over sigl, nuco and leti
                ' with the markers ?, # and ! in it. Code that reads COLU cannot assume it is
                ' always a plain column name.
                q.Add(New CAMPOSBUSQUEDA With {.NURE = 9, .COLU = "sigl=? and nuco=# and leti=!", .NOMB = "Signatura"})
                q.Add(New CAMPOSBUSQUEDA With {.NURE = 10, .COLU = "ISBN", .NOMB = "ISBN/Contenidos Específicos"})
                q.Add(New CAMPOSBUSQUEDA With {.NURE = 11, .COLU = "ADAP", .NOMB = "Obras adaptadas"})

                q.Add(New CAMPOSBUSQUEDA With {.NURE = 12, .COLU = "VALO", .NOMB = "Valoracion"})
                q.Add(New CAMPOSBUSQUEDA With {.NURE = 13, .COLU = "NOTA", .NOMB = "Notas"})
                q.Add(New CAMPOSBUSQUEDA With {.NURE = 14, .COLU = "UBIC", .NOMB = "Ubicación"})
                q.Add(New CAMPOSBUSQUEDA With {.NURE = 15, .COLU = "IDIO", .NOMB = "Idioma"})
                q.Add(New CAMPOSBUSQUEDA With {.NURE = 16, .COLU = "TIPO", .NOMB = "Tipo de documento"})
                q.Add(New CAMPOSBUSQUEDA With {.NURE = 17, .COLU = "PUBL", .NOMB = "Adecuado para"})

                ' These three entries share COLU GENE and differ only in NURE and NOMB. Matching
                ' on COLU alone cannot tell them apart.
                q.Add(New CAMPOSBUSQUEDA With {.NURE = 18, .COLU = "GENE", .NOMB = "Genero Literario"})
                q.Add(New CAMPOSBUSQUEDA With {.NURE = 19, .COLU = "GENE", .NOMB = "Genero Musical"})
                q.Add(New CAMPOSBUSQUEDA With {.NURE = 20, .COLU = "GENE", .NOMB = "Genero Cinematográfico"})

                q.Add(New CAMPOSBUSQUEDA With {.NURE = 21, .COLU = "CONTMEMO", .NOMB = "Contenido, Sinopsis o Indice"})

                ' Both entries use column NUCO and differ only in the label, "CDU=" versus "CDU",
                ' and in NURE 22 versus 23.
                q.Add(New CAMPOSBUSQUEDA With {.NURE = 22, .COLU = "NUCO", .NOMB = "CDU="})
                q.Add(New CAMPOSBUSQUEDA With {.NURE = 23, .COLU = "NUCO", .NOMB = "CDU"})

                Return q
            End Using
        End Function

    End Class

    Public Class DALCAMPOSCONDICIONBUSQUEDA
        ''' <summary>
        ''' Returns the three ways to link one search condition to the next. These entries set only
        ''' COLU and NOMB, with no NURE.
        ''' </summary>
        Public Function listar() As IEnumerable(Of CAMPOSCONDICIONBUSQUEDA)

            Using db As New syverexEntities

                Dim q As New List(Of CAMPOSCONDICIONBUSQUEDA)

                ' NONE comes first, ahead of the OR and AND joins.
                q.Add(New CAMPOSCONDICIONBUSQUEDA With {.COLU = "NONE", .NOMB = "Ninguna Mas"})
                q.Add(New CAMPOSCONDICIONBUSQUEDA With {.COLU = "OR", .NOMB = "O"})
                q.Add(New CAMPOSCONDICIONBUSQUEDA With {.COLU = "AND", .NOMB = "Y"})


                Return q
            End Using

        End Function
    End Class

    Public Class DALOPERADORES
        ''' <summary>
        ''' Returns seven comparison operators, with the operator text in COLU. LIKE is the only one
        ''' written as a word rather than symbols.
        ''' </summary>
        Public Function listar() As IEnumerable(Of OPERADORES)

            Using db As New syverexEntities

                Dim q As New List(Of OPERADORES)

                q.Add(New OPERADORES With {.COLU = "=", .NOMB = "Igual"})
                q.Add(New OPERADORES With {.COLU = ">", .NOMB = "Mayor que"})
                q.Add(New OPERADORES With {.COLU = ">=", .NOMB = "Mayor o Igual que"})
                q.Add(New OPERADORES With {.COLU = "<", .NOMB = "Menor que"})
                q.Add(New OPERADORES With {.COLU = "<=", .NOMB = "Menor o Igual que"})
                q.Add(New OPERADORES With {.COLU = "<>", .NOMB = "Diferente"})
                q.Add(New OPERADORES With {.COLU = "LIKE", .NOMB = "Que contenga"})

                Return q
            End Using

        End Function
    End Class


    Public Class DALMENU

        ''' <summary>
        ''' Returns the menu rows whose Padre equals the argument, sorted by Idmenu. When no row
        ''' matches, the result is an empty list.
        ''' </summary>
        Public Function listar(padre As Integer) As IEnumerable(Of Menu)

            Using db As New syverexEntities

                ' ToList runs the query while the context is still open; results left deferred
                ' could not be read after disposal.
                Dim resp As List(Of Menu) = (From q In db.Menu Where q.Padre = padre Order By q.Idmenu Select q).ToList()

                Return resp

            End Using

        End Function

        ''' <summary>
        ''' Looks up the Idmenu for an alias, with 0 meaning no match. SingleOrDefault throws
        ''' InvalidOperationException if more than one row has the alias, so aliases are treated as
        ''' unique.
        ''' </summary>
        Public Function idmenu([alias] As String) As Integer

            Using db As New syverexEntities

                ' Order By has no effect on the result here, because SingleOrDefault returns at
                ' most one row.
                Dim resp = (From q In db.Menu
                                   Where q.Alias = [alias]
                                   Order By q.Idmenu Select q).SingleOrDefault()

                ' If no row has the alias, the method returns 0. This presumes 0 is not an Idmenu
                ' in use.
                If resp Is Nothing Then
                    Return 0
                End If

                Return resp.Idmenu

            End Using


        End Function

        ''' <summary>
        ''' Adds the given Menu and saves it in a new context. It returns True only after
        ''' SaveChanges completes.
        ''' </summary>
        Public Function insertar(nuevomenu As Menu) As Boolean
            Try
                Using db As New syverexEntities
                    ' The entity is attached to a context that is disposed right after the save,
                    ' so a later update of the same object needs its own context.
                    db.Menu.Add(nuevomenu)
                    db.SaveChanges()
                    Return True
                End Using

            Catch ex As Exception

            End Try

            ' Reached only when adding or saving threw. The exception is discarded, so the caller
            ' learns only False and not the cause.
            Return False

        End Function

    End Class

    Partial Public Class DALUSUARIO

        ''' <summary>
        ''' Loads every usuario row into memory without any filter or ordering.
        ''' </summary>
        Public Function listar() As IEnumerable(Of datos.usuario)

            Using db As New datos.syverexEntities

                ' The list is materialized here so it stays readable after the context is
                ' disposed.
                Dim res As List(Of datos.usuario) = (From q In db.usuario Select q).ToList()

                Return res
            End Using
        End Function

    End Class



End Class
