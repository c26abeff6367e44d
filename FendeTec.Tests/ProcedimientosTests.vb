Imports Servicios.dataAccessHandler

' What the stored procedures compute for the jobs that rest on them, over rows of their own (keys
' from 990001, loans in 1999), deleted again after each test.
Public Class ProcedimientosTests
    Implements IDisposable

    Public Sub New()
        MySqlGlue.Utf8mb3.Registrar()
        borrar()
        ejecutar("INSERT INTO SOCIOS (NUSO, APEL, NOMB, CARN, VARO, ADUL, USARE) VALUES (990001, 'ZZQX', 'PRUEBA', 0, 'S', 'S', 0)",
                 "INSERT INTO LIBROS (NULI, AUTO, TITU, NUCO, FORM, TIPO, FICH, CONS, DESI) VALUES " &
                 "(990001, 'ZZQX AUTOR', 'ZZQX PRIMERO', '821', 1, 0, 0, 0, 0), (990002, 'ZZQX AUTOR', 'ZZQX SEGUNDO', '5', NULL, 2, 0, 0, 0)",
                 "INSERT INTO CONTENIDO (NULI, CONTMEMO) VALUES (990001, 'Un viaje marciano')",
                 "INSERT INTO ALUMNOS (NULI, NUSO, CURS, FEDE, FEPE) VALUES (990001, 990001, 'ZZQX 1 A D', '1999-03-10', '1999-03-01')",
                 "INSERT INTO ARCHPRES (NULI, NUSO, CURS, FEDE, FEPE) VALUES (990002, 990001, 'ZZQX 1 A D', '1999-02-20', '1999-02-05'), " &
                 "(990001, 990001, 'ZZQX 1 A D', '1999-03-25', '1999-03-15 10:30')",
                 "INSERT INTO MODELOS (numo, resu, TIPO, PAR1, PAR2) VALUES (990001, 'ZZQX', 'D', 'Primer párrafo', 'Segundo párrafo')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        borrar()
    End Sub

    Private Sub borrar()
        ejecutar("DELETE FROM ALUMNOS WHERE NULI >= 990001", "DELETE FROM ARCHPRES WHERE NULI >= 990001",
                 "DELETE FROM CONTENIDO WHERE NULI >= 990001", "DELETE FROM LIBROS WHERE NULI >= 990001",
                 "DELETE FROM SOCIOS WHERE NUSO >= 990001", "DELETE FROM MODELOS WHERE numo >= 990001")
    End Sub

    Private Shared Sub ejecutar(ParamArray sentencias As String())
        Using dc As New datos.syverexEntities
            For Each s In sentencias
                dc.Database.ExecuteSqlCommand(s)
            Next
        End Using
    End Sub

    ' J16: Consultar Ficheros › Buscar by a word of the title shows each document with its loan state.
    <Fact>
    Public Sub LaBusquedaPorUnaPalabraDelTituloDaElEstadoDePrestamo()
        Dim lista = (New DALficheros).listaLibrosPrestamos("TITU", "zzqx").ToList()
        Assert.Equal({990001.0, 990002.0}, lista.Select(Function(x) x.NULI).ToArray())
        Assert.Equal({"P", ""}, lista.Select(Function(x) x.Prestado).ToArray())
    End Sub

    ' J27: the advanced search runs the condition the form builds, over the contents too, and gives
    ' the class code (FORM.CORTO, 'C' for film) and the loan mark.
    <Fact>
    Public Sub LaBusquedaAvanzadaEjecutaElFiltroDelFormulario()
        Dim dal As New DALVlIBROS
        Dim porContenido = dal.listar("CONTMEMO LIKE '%marciano%'", "").ToList()
        Assert.Equal(990001.0, porContenido.Single().NULI)
        Assert.Equal("L", porContenido.Single().TIPO)
        Assert.Equal("P", porContenido.Single().P)
        Dim cine = dal.listar("TITU LIKE '%ZZQX%' AND TIPO = 2", "").ToList()
        Assert.Equal(990002.0, cine.Single().NULI)
        Assert.Equal("C", cine.Single().TIPO)
        Assert.Equal("", cine.Single().P)
        ' Typed text with its quotes doubled by the form stays text even after a backslash.
        Assert.Empty(dal.listar("TITU LIKE '%\'' OR 1=1 -- %'", "").ToList())
    End Sub

    ' J153–J158: a claim letter goes only for loans already overdue on the chosen date, of the
    ' member or course asked for, with the chosen template's paragraphs.
    <Fact>
    Public Sub LaReclamacionDaSoloLosPrestamosVencidosALaFecha()
        Using dc As New datos.syverexEntities
            Dim vencidos = dc.spreclamacion(Nothing, "todossocios", 990001, #3/11/1999#).ToList()
            Assert.Equal(990001.0, vencidos.Single().NULI)
            Assert.Equal(#3/10/1999#, vencidos.Single().SOLI.Value)
            Assert.Equal("Primer párrafo", vencidos.Single().PAR1)
            Assert.Empty(dc.spreclamacion(Nothing, "todossocios", 990001, #3/10/1999#).ToList())
            Assert.Single(dc.spreclamacion("990001", "unsocio", 990001, #3/11/1999#).ToList())
            Assert.Empty(dc.spreclamacion("2", "unsocio", 990001, #3/11/1999#).ToList())
            Assert.Single(dc.spreclamacion("ZZQX 1 A D", "uncurso", 990001, #3/11/1999#).ToList())
            Assert.Empty(dc.spreclamacion("ZZQX 2 A D", "uncurso", 990001, #3/11/1999#).ToList())
        End Using
    End Sub

    ' J142–J144: the statistics count the loans made (current and returned) in each month, or each
    ' day of a month, by material type, borrower and subject; a year with no loans gives no rows.
    <Fact>
    Public Sub LaEstadisticaCuentaLosPrestamosDeCadaMes()
        Dim dal As New DALVlIBROS
        Dim año = dal.listar_Año(1999).ToList()
        Assert.Equal(12, año.Count)
        ' LIBR, CINE, HOMB, NINA, ASOC, CIEN, LITE: February one film (CDU 5), March two books (CDU 8).
        Dim cuentas = Function(m As datos.spestadisticaanual_Result) New Integer?() {m.LIBR, m.CINE, m.HOMB, m.NINA, m.ASOC, m.CIEN, m.LITE}
        Assert.Equal(New Integer?() {0, 1, 1, 0, 1, 1, 0}, cuentas(año(1)))
        Assert.Equal(New Integer?() {2, 0, 2, 0, 1, 0, 2}, cuentas(año(2)))
        Assert.Equal("Marzo", año(2).NMES)
        Assert.Equal(0, año.Where(Function(m) m.MES <> 2 And m.MES <> 3).Sum(Function(m) m.LIBR.Value + m.CINE.Value))
        Assert.Empty(dal.listar_Año(1998).ToList())
        Dim dias = dal.listar_Mes(3, 1999).ToList()
        Assert.Equal(31, dias.Count)
        Assert.Equal({1, 15}, dias.Where(Function(d) d.LIBR > 0).Select(Function(d) CInt(d.MES)).ToArray())
    End Sub

    ' J139/J141: the most-lent rankings count the loans made between the two dates (both days
    ' included), per document or course, against the period's total.
    <Fact>
    Public Sub LosMasPrestadosCuentanLosPrestamosDelPeriodo()
        Using dc As New datos.syverexEntities
            Dim año = dc.splistaprestamos(#1/1/1999#, #12/31/1999#, "librosmaspretados", Nothing).ToList()
            Assert.Equal({990001.0, 990002.0}, año.Select(Function(x) x.NULI).ToArray())
            Assert.Equal({2, 1}, año.Select(Function(x) x.PAR1.Value).ToArray())
            Assert.Equal({3, 3}, año.Select(Function(x) x.PAR2.Value).ToArray())
            Dim marzo = dc.splistaprestamos(#3/1/1999#, #3/15/1999#, "librosmaspretados", Nothing).ToList()
            Assert.Equal(2, marzo.Single().PAR1)
            Assert.Empty(dc.splistaprestamos(#3/2/1999#, #3/14/1999#, "librosmaspretados", Nothing).ToList())
            Dim clases = dc.splistaprestamos(#1/1/1999#, #12/31/1999#, "clasemaspretados", Nothing).ToList()
            Assert.Equal("ZZQX 1 A D", clases.Single().CURS)
            Assert.Equal(3, clases.Single().PAR1)
        End Using
    End Sub

    ' J38 and J126: "empezar con / terminar con" takes every value from the first up to those that
    ' start with the second; marking touches only the documents in the range.
    <Fact>
    Public Sub ElRangoIncluyeLoQueEmpiezaPorElFinalYSoloSeMarcaElRango()
        Dim lista = (New DALVlIBROS).listar("ZZQX A", "ZZQX S", "TITU", "TITU").ToList()
        Assert.Equal({990001.0, 990002.0}, lista.Select(Function(x) x.NULI).ToArray())
        Dim libros As New DALlIBROS
        libros.marcarDesmarcar("ZZQX P", "ZZQX P", 2, Nothing, 1)
        Assert.True(libros.listar_libro(990001).FICH)
        Assert.False(libros.listar_libro(990002).FICH)
    End Sub

    ' J145/J146: a member's or a document's history holds its returned and current loans, oldest
    ' first, with the return date of the returned ones.
    <Fact>
    Public Sub ElHistoricoTieneLosPrestamosDevueltosYLosActuales()
        Using dc As New datos.syverexEntities
            Dim socio = dc.sphistoricoprestamos1(990001, "S").ToList()
            Assert.Equal({990002.0, 990001.0, 990001.0}, socio.Select(Function(x) x.NULI).ToArray())
            Assert.Equal({"20/02/1999", Nothing, "25/03/1999"}, socio.Select(Function(x) x.PAR1).ToArray())
            Assert.Equal(2, dc.sphistoricoprestamos1(990001, "L").Count())
        End Using
    End Sub

End Class
