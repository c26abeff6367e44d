Imports System.Reflection
Imports System.Threading
Imports Form = System.Windows.Forms.Form

' Consulting, cataloguing, members, users, marking, templates and the main window, driven as the
' program drives them: the menu handler or the form its caller builds, the handlers its buttons
' run, and a watcher that answers each dialog as it opens (message boxes are recorded and answered
' Yes or OK, known forms get their action, the file chooser gets a picture). Rows of their own
' (keys from 970001, "ZZGT"), deleted after each test; the cover and photo folders point at a
' temporary folder meanwhile.
Public Class GestionTests
    Implements IDisposable

    Private ReadOnly mensajes As New List(Of String)
    Private ReadOnly acciones As New Dictionary(Of String, Action(Of Form))
    Private ReadOnly carpeta As String = IO.Path.Combine(IO.Path.GetTempPath(), "zzgt" & Process.GetCurrentProcess().Id)
    Private ReadOnly imagen As String = IO.Path.Combine(carpeta, "elegida.png")
    Private ReadOnly param As parametros
    Private ReadOnly marcas As Dictionary(Of Double, Boolean)
    Private archivoElegido As String

    Public Sub New()
        MySqlGlue.Utf8mb3.Registrar()
        IO.Directory.CreateDirectory(carpeta)
        Using bmp As New System.Drawing.Bitmap(40, 50)
            bmp.Save(imagen, System.Drawing.Imaging.ImageFormat.Png)
        End Using
        Using db As New syverexEntities
            param = db.parametros.AsNoTracking().Single()
            marcas = db.LIBROS.ToDictionary(Function(l) l.NULI, Function(l) l.FICH)
        End Using
        cambiarParametros(carpeta, carpeta)
        borrar()
        ejecutar("INSERT INTO SOCIOS (NUSO, APEL, NOMB, CARN, USARE) VALUES (970001, 'ZZGT APELLIDO', 'ZZGT NOMBRE', 0, 0)",
                 "INSERT INTO LIBROS (NULI, AUTO, TITU, NUCO, SIGL, LETI, TIPO, FORM, GENE, PUBL, IDIO, VALO, FICH, CONS, DESI) VALUES " &
                 "(970001, 'ZZGT AUTOR', 'ZZGT ISLA', '82', 'ZZG', 'ISL', 0, 1, 4, 2, 1, '3', 0, 0, 0), " &
                 "(970002, 'ZZGT AUTOR', 'ZZGT OTRO', '82', 'ZZG', 'OTR', 0, 1, 4, 2, 1, '2', 0, 0, 0)",
                 "INSERT INTO CONTENIDO (NULI, CONTMEMO) VALUES (970001, 'ZZGT CONTENIDO')",
                 "INSERT INTO CL_REFE (NURE, NULI) VALUES (1, 970001)",
                 "INSERT INTO ALUMNOS (NULI, NUSO, CURS, FEPE, FEDE) VALUES (970001, 970001, 'ZZGT 1', CURDATE(), CURDATE() + INTERVAL 15 DAY)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        borrar()
        cambiarParametros(param.rutaPortadas, param.rutaSocios)
        Using db As New syverexEntities
            For Each l In db.LIBROS.Where(Function(x) x.NULI < 970001).ToList()
                If marcas.ContainsKey(l.NULI) Then l.FICH = marcas(l.NULI)
            Next
            Dim maquina As String = Environment.MachineName
            Dim pid As Integer = Process.GetCurrentProcess().Id
            db.conexionusuarios.RemoveRange(db.conexionusuarios.Where(Function(c) c.nombremaquina = maquina And c.idproceso = pid))
            db.SaveChanges()
        End Using
        IO.Directory.Delete(carpeta, True)
    End Sub

    Private Sub borrar()
        ejecutar("DELETE FROM ALUMNOS WHERE NULI >= 970001 AND NULI < 980000", "DELETE FROM LIBROS WHERE NULI >= 970001 AND NULI < 980000",
                 "DELETE FROM SOCIOS WHERE NUSO >= 970001 AND NUSO < 980000",
                 "DELETE FROM permisosusuario WHERE Idusuario NOT IN (SELECT idusuario FROM usuario) OR Idusuario IN (SELECT idusuario FROM usuario WHERE nombreusuario = 'zzgt')",
                 "DELETE FROM usuario WHERE nombreusuario = 'zzgt'")
    End Sub

    ' J16: an empty search text lists the whole catalogue, each document with its loan state.
    <Fact>
    Public Sub J16_BuscarSinTextoListaTodoElCatalogo()
        Dim filas As List(Of splistalibrosprestados_Result) = Nothing
        conDialogos(Sub()
                        Using forma As New FendeTec.FormaConsultarFicheros()
                            forma.Show()
                            CType(control(forma, "btnBuscar"), Button).PerformClick()
                            filas = CType(CType(control(forma, "dgvLibros"), DataGridView).DataSource, IEnumerable(Of splistalibrosprestados_Result)).ToList()
                        End Using
                    End Sub)
        Using db As New syverexEntities
            Assert.Equal(db.LIBROS.Count(), filas.Count)
        End Using
        Assert.Empty(mensajes)
        Assert.Equal("P", filas.Single(Function(f) f.NULI = 970001).Prestado)
        Assert.Equal("", filas.Single(Function(f) f.NULI = 970002).Prestado)
    End Sub

    ' J26, J27: Buscar with a criterion left unfinished (a field and an operator, no value) says that
    ' the search failed.
    <Fact>
    Public Sub J26_J27_UnCriterioIncompletoMuestraElError()
        acciones("FormaBuscarEnCatalogo") = Sub(f)
                                                Dim panel = CType(control(f, "SplitContainer2"), SplitContainer).Panel1
                                                elegir(f, panel.Controls(0), "TITU", "ComboBox_SelectionChangeCommitted")
                                                elegir(f, panel.Controls(1), "LIKE", "ComboBoxOperadores_SelectionChangeCommitted")
                                                CType(control(f, "btnBuscar"), Button).PerformClick()
                                                f.Close()
                                            End Sub
        menu("BuscarElCatalogoToolStripMenuItem_Click")
        Assert.Contains("error", Assert.Single(mensajes))
    End Sub

    ' J26, J27: a search by Signatura takes its three parts (siglas, número, letras) from the one
    ' box, separated by spaces.
    <Fact>
    Public Sub J26_J27_BusquedaPorSignatura()
        Dim encontrados As New List(Of Double)
        acciones("FormaBuscarEnCatalogo") = Sub(f)
                                                Dim panel = CType(control(f, "SplitContainer2"), SplitContainer).Panel1
                                                elegir(f, panel.Controls(0), "sigl=? and nuco=# and leti=!", "ComboBox_SelectionChangeCommitted")
                                                panel.Controls(1).Text = "ZZG 82 ISL"
                                                llamar(f, "TextBox_KeyDown", panel.Controls(1), New KeyEventArgs(Keys.Enter))
                                                CType(control(f, "btnBuscar"), Button).PerformClick()
                                                encontrados.AddRange(CType(control(f, "DataGridView1"), DataGridView).Rows.Cast(Of DataGridViewRow)().Select(Function(r) CDbl(r.Cells(0).Value)))
                                                f.Close()
                                            End Sub
        menu("BuscarElCatalogoToolStripMenuItem_Click")
        Assert.Empty(mensajes)
        Assert.Equal(New Double() {970001}, encontrados.ToArray())
    End Sub

    ' J15, J17, J18: Consultar Ficheros finds the documents by a word of the title; a double click
    ' on a title opens the record card, once, with its details, contents, references and loan
    ' state, and Siguiente steps to the next document found.
    <Fact>
    Public Sub J15_J17_J18_LaFichaMuestraElDocumentoYPasaAlSiguiente()
        Dim vistos As New List(Of String)
        acciones("FormaConsultarFicheros") = Sub(f)
                                                 control(f, "txtBusqueda").Text = "ZZGT"
                                                 CType(control(f, "btnBuscar"), Button).PerformClick()
                                                 dobleClicEnElTexto(control(f, "dgvLibros"), 1, 0)
                                                 f.Close()
                                             End Sub
        acciones("FormaConsultarFichas") = Sub(f)
                                               Dim refe = CType(control(f, "DataGridView1"), DataGridView)
                                               vistos.AddRange({control(f, "lblNuli").Text, control(f, "lblCondicio").Text, CType(control(f, "RichTextBox1"), RichTextBox).Lines(0).TrimEnd(),
                                                                control(f, "txtContenido").Text, CStr(refe.Rows(0).Cells("REFE").Value)})
                                               llamar(f, "btnProximo_Click", f, EventArgs.Empty)
                                               vistos.AddRange({control(f, "lblNuli").Text, control(f, "lblCondicio").Text})
                                               f.Close()
                                           End Sub
        menu("ConsultarFicherosToolStripMenuItem_Click")
        Assert.Empty(mensajes)
        Assert.Equal(New String() {"970001", "PRESTADO", "ZZGT ISLA", "ZZGT CONTENIDO", "Aventuras", "970002", ""}, vistos.ToArray())
    End Sub

    ' J17, J18: Siguiente on the card goes on from the row that was opened, not from the first.
    <Fact>
    Public Sub J17_J18_SiguientePasaDeLaFilaAbiertaALaQueLeSigue()
        ejecutar("INSERT INTO LIBROS (NULI, AUTO, TITU, NUCO, TIPO, FORM, FICH, CONS, DESI) VALUES (970003, 'ZZGT AUTOR', 'ZZGT TERCERO', '82', 0, 1, 0, 0, 0)")
        Dim vistos As New List(Of String)
        acciones("FormaConsultarFicheros") = Sub(f)
                                                 control(f, "txtBusqueda").Text = "ZZGT"
                                                 CType(control(f, "btnBuscar"), Button).PerformClick()
                                                 Dim grid = CType(control(f, "dgvLibros"), DataGridView)
                                                 grid.CurrentCell = grid.Rows(1).Cells(1)
                                                 llamar(f, "dgvLibros_CellDoubleClick", f, New DataGridViewCellEventArgs(1, 1))
                                                 f.Close()
                                             End Sub
        acciones("FormaConsultarFichas") = Sub(f)
                                               vistos.Add(control(f, "lblNuli").Text)
                                               llamar(f, "btnProximo_Click", f, EventArgs.Empty)
                                               vistos.Add(control(f, "lblNuli").Text)
                                               f.Close()
                                           End Sub
        menu("ConsultarFicherosToolStripMenuItem_Click")
        Assert.Equal(New String() {"970002", "970003"}, vistos.ToArray())
    End Sub

    ' J18: the card of a film, which Catalogar stores with no class (FORM NULL), shows it.
    <Fact>
    Public Sub J18_LaFichaDeUnaPeliculaSinClaseSeMuestra()
        ejecutar("INSERT INTO LIBROS (NULI, AUTO, TITU, NUCO, TIPO, FORM, FICH, CONS, DESI) VALUES (970003, 'ZZGT DIRECTOR', 'ZZGT PELICULA', '7', 2, NULL, 0, 0, 0)")
        Dim texto As String = Nothing
        conDialogos(Sub()
                        Using forma As New FendeTec.FormaConsultarFichas()
                            forma.Nuli = 970003
                            forma.Show()
                            texto = control(forma, "RichTextBox1").Text
                        End Using
                    End Sub)
        Assert.Empty(mensajes)
        Assert.StartsWith("ZZGT PELICULA", texto)
    End Sub

    ' J18: the card of the next document shows its own rating and text, none left from the one
    ' before, and names no genre, language or rating that no longer exists.
    <Fact>
    Public Sub J18_LaFichaSiguienteNoConservaNadaDeLaAnterior()
        ejecutar("INSERT INTO LIBROS (NULI, AUTO, TITU, NUCO, TIPO, FORM, GENE, PUBL, IDIO, FICH, CONS, DESI) VALUES (970003, 'ZZGT AUTOR', 'ZZGT DISCO', '82', 1, 1, 979999, 99, 99, 0, 0, 0)")
        Dim vistos As New List(Of Boolean)
        conDialogos(Sub()
                        Using forma As New FendeTec.FormaConsultarFichas()
                            forma.Nuli = 970001
                            forma.Show()
                            vistos.Add(control(forma, "RaterValoracion").Visible)
                            llamar(forma, "cargarDatos", 970003.0)
                            vistos.Add(control(forma, "RaterValoracion").Visible)
                            vistos.Add(control(forma, "RichTextBox1").Text.Contains("ZZGT ISLA"))
                        End Using
                    End Sub)
        Assert.Empty(mensajes)
        Assert.Equal(New Boolean() {True, False, False}, vistos.ToArray())
    End Sub

    ' J24: Comprobar on the card of a lent document names the member who has it and the dates.
    <Fact>
    Public Sub J24_ComprobarDiceQuienTieneElDocumento()
        Dim datosVistos As String() = Nothing
        acciones("FormaComprobar") = Sub(f)
                                         datosVistos = {control(f, "txtNuso").Text, control(f, "txtNomb").Text, control(f, "txtCurs").Text}
                                         f.Close()
                                     End Sub
        conDialogos(Sub()
                        Using forma As New FendeTec.FormaConsultarFichas()
                            forma.Nuli = 970001
                            forma.Show()
                            Assert.True(control(forma, "btnComprobar").Enabled)
                            llamar(forma, "btnComprobar_Click", forma, EventArgs.Empty)
                        End Using
                    End Sub)
        Assert.Empty(mensajes)
        Assert.Equal(New String() {"970001", "ZZGT NOMBRE, ZZGT APELLIDO", "ZZGT 1"}, datosVistos)
    End Sub

    ' J26, J27, J28: Buscar en el catálogo builds "Título que contenga ISLA" (typed letter by letter,
    ' which adds one list of AND/OR under the box), finds the document and opens its card, once, on
    ' a double click on its title.
    <Fact>
    Public Sub J26_J27_J28_BusquedaAvanzadaEncuentraYAbreLaFicha()
        Dim criterio As String = Nothing
        Dim encontrados As New List(Of Double)
        Dim fichas As New List(Of Double)
        Dim controles As Integer
        acciones("FormaBuscarEnCatalogo") = Sub(f)
                                                Dim panel = CType(control(f, "SplitContainer2"), SplitContainer).Panel1
                                                elegir(f, panel.Controls(0), "TITU", "ComboBox_SelectionChangeCommitted")
                                                elegir(f, panel.Controls(1), "LIKE", "ComboBoxOperadores_SelectionChangeCommitted")
                                                For Each letra In "ZZGT IS"
                                                    panel.Controls(2).Text &= letra
                                                Next
                                                controles = panel.Controls.Count
                                                llamar(f, "TextBox_KeyDown", panel.Controls(2), New KeyEventArgs(Keys.Enter))
                                                criterio = control(f, "lblCriterios").Text
                                                CType(control(f, "btnBuscar"), Button).PerformClick()
                                                Dim grid = CType(control(f, "DataGridView1"), DataGridView)
                                                encontrados.AddRange(grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CDbl(r.Cells(0).Value)))
                                                dobleClicEnElTexto(grid, 1, 0)
                                                f.Close()
                                            End Sub
        acciones("FormaConsultarFichas") = Sub(f)
                                               fichas.Add(CType(f, FendeTec.FormaConsultarFichas).Nuli)
                                               f.Close()
                                           End Sub
        menu("BuscarElCatalogoToolStripMenuItem_Click")
        Assert.Empty(mensajes)
        Assert.Equal("TITU LIKE '%ZZGT IS%'", criterio)
        Assert.Equal(4, controles)
        Assert.Equal(New Double() {970001}, encontrados.ToArray())
        Assert.Equal(New Double() {970001}, fichas.ToArray())
    End Sub

    ' J27: criteria on look-ups (Idioma = Español y Adecuado para = Juvenil) list the documents
    ' that match them.
    <Fact>
    Public Sub J27_BuscarPorIdiomaYAdecuadoPara()
        Dim criterio As String = Nothing
        Dim encontrados As New List(Of Double)
        acciones("FormaBuscarEnCatalogo") = Sub(f)
                                                Dim panel = CType(control(f, "SplitContainer2"), SplitContainer).Panel1
                                                elegir(f, panel.Controls(0), "IDIO", "ComboBox_SelectionChangeCommitted")
                                                elegir(f, panel.Controls(1), "=", "ComboBoxOperadores_SelectionChangeCommitted")
                                                elegir(f, panel.Controls(2), 1, "ComboBox_SelectionChangeCommitted")
                                                elegir(f, panel.Controls(3), "AND", "ComboBoxOperandos_SelectionChangeCommitted")
                                                elegir(f, panel.Controls(4), "PUBL", "ComboBox_SelectionChangeCommitted")
                                                elegir(f, panel.Controls(5), "=", "ComboBoxOperadores_SelectionChangeCommitted")
                                                elegir(f, panel.Controls(6), 3S, "ComboBox_SelectionChangeCommitted")
                                                criterio = control(f, "lblCriterios").Text
                                                CType(control(f, "btnBuscar"), Button).PerformClick()
                                                encontrados.AddRange(CType(control(f, "DataGridView1"), DataGridView).Rows.Cast(Of DataGridViewRow)().Select(Function(r) CDbl(r.Cells(0).Value)))
                                                f.Close()
                                            End Sub
        menu("BuscarElCatalogoToolStripMenuItem_Click")
        Assert.Equal("IDIO = 1 AND PUBL = 3", criterio)
        Using db As New syverexEntities
            Assert.Equal(db.LIBROS.Where(Function(l) l.IDIO = 1 And l.PUBL = 3).Select(Function(l) l.NULI).OrderBy(Function(n) n).ToArray(), encontrados.OrderBy(Function(n) n).ToArray())
        End Using
        Assert.NotEmpty(encontrados)
    End Sub

    ' J50–J53, J56, J61, J62: Catalogar opens the last document as a pattern with no number;
    ' Limpiar empties it, the type chosen (Libros) sets the layout, and Aceptar saves the new
    ' document with its contents, the cover chosen with Cargar Imagen and its valuation; the
    ' reference found is then added to it. Otro starts another copy of it, saved with a new number.
    <Fact>
    Public Sub J50_J53_CatalogarGuardaElDocumentoConContenidoPortadaValoracionYReferencia()
        Dim nuevos As New List(Of Double)
        Dim plantilla As String() = Nothing
        acciones("FormaLibros") = Sub(f)
                                      Dim libros = CType(f, FendeTec.FormaLibros)
                                      plantilla = {control(f, "txtTITU").Text, control(f, "txtNuli").Text}
                                      llamar(f, "Button6_Click", f, EventArgs.Empty)
                                      control(f, "txtTipo").Text = "0"
                                      plantilla = plantilla.Concat({control(f, "cmbTipo").Text, control(f, "lblTitulo").Text}).ToArray()
                                      control(f, "txtTITU").Text = "ZZGT CATALOGADO"
                                      control(f, "txtAUTO").Text = "ZZGT AUTOR"
                                      control(f, "txtFORM").Text = "1"
                                      control(f, "txtCONTMEMO").Text = "ZZGT RESUMEN"
                                      CType(control(f, "Rater1"), FendeTec.Rater).CurrentRating = 4
                                      llamar(f, "Rater1_Click", f, EventArgs.Empty)
                                      elegirArchivo(f, "Button1_Click_1")
                                      llamar(f, "btnAceptar1_Click", f, EventArgs.Empty)
                                      nuevos.Add(CDbl(control(f, "txtNuli").Text))
                                      llamar(f, "Button2_Click_1", f, EventArgs.Empty)
                                      Dim refes = CType(control(f, "dtgReferencias"), DataGridView)
                                      CType(control(f, "tabLibros"), TabControl).SelectedIndex = 3
                                      refes.CurrentCell = refes.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("REFE").Value) = "Aventuras").Cells(1)
                                      llamar(f, "btnAddRef_Click", f, EventArgs.Empty)
                                      llamar(f, "btnOtro_Click", f, EventArgs.Empty)
                                      llamar(f, "btnAceptar1_Click", f, EventArgs.Empty)
                                      nuevos.Add(CDbl(control(f, "txtNuli").Text))
                                      f.Close()
                                  End Sub
        menu("CatalogarCtrlCToolStripMenuItem_Click")
        Assert.Equal(New String() {"ZZGT OTRO", "", "Libros", "Titulo"}, plantilla)
        Assert.Empty(mensajes.Where(Function(m) Not m.StartsWith("Está seguro")))
        Using db As New syverexEntities
            Dim l = db.LIBROS.Find(nuevos(0))
            Assert.Equal({"ZZGT CATALOGADO", "ZZGT AUTOR", "4"}, {l.TITU, l.AUTO, l.VALO})
            Assert.Equal(0S, l.TIPO)
            Assert.True(IO.File.Exists(IO.Path.Combine(carpeta, l.FOTO)), "sin portada")
            Assert.Equal("ZZGT RESUMEN", db.CONTENIDO.Find(nuevos(0)).CONTMEMO)
            Assert.Equal(New Double() {1}, db.Database.SqlQuery(Of Double)("SELECT NURE FROM CL_REFE WHERE NULI = " & nuevos(0)).ToArray())
            Assert.Equal("ZZGT CATALOGADO", db.LIBROS.Find(nuevos(1)).TITU)
            Assert.NotEqual(nuevos(0), nuevos(1))
        End Using
    End Sub

    ' J51, J61: two documents catalogued with a cover each keep each its own cover file.
    <Fact>
    Public Sub J61_CadaDocumentoCatalogadoGuardaSuPortada()
        Dim nuevos As New List(Of Double)
        acciones("FormaLibros") = Sub(f)
                                      For Each manejador In {"Button6_Click", "btnOtro_Click"}
                                          llamar(f, manejador, f, EventArgs.Empty)
                                          control(f, "txtTITU").Text = "ZZGT CON PORTADA"
                                          elegirArchivo(f, "Button1_Click_1")
                                          llamar(f, "btnAceptar1_Click", f, EventArgs.Empty)
                                          nuevos.Add(CDbl(control(f, "txtNuli").Text))
                                      Next
                                      f.Close()
                                  End Sub
        menu("CatalogarCtrlCToolStripMenuItem_Click")
        Using db As New syverexEntities
            Dim fotos = nuevos.Select(Function(n) db.LIBROS.Find(n).FOTO).ToArray()
            Assert.Equal(nuevos.Select(Function(n) CInt(n).ToString("00000000") & ".gif").ToArray(), fotos)
            Assert.True(fotos.All(Function(x) IO.File.Exists(IO.Path.Combine(carpeta, x))), "sin portada")
        End Using
    End Sub

    ' J64–J66, J54–J56, J59: Modificar Catálogo finds the documents by a word of the title and a
    ' double click on a title opens the first, once, for editing; Aceptar saves the change,
    ' Siguiente loads the next one found, and Buscar by number loads that document again.
    <Fact>
    Public Sub J64_J66_ModificarCatalogoEditaYRecorreLoEncontrado()
        Dim pasos As New List(Of String)
        acciones("FormaBuscarLibro") = Sub(f)
                                           CType(control(f, "cmbCategorias"), ComboBox).SelectedValue = "TITU"
                                           control(f, "txtBusqueda").Text = "ZZGT"
                                           CType(control(f, "BarradeBusquedaLibros1").Controls.Find("btnBuscar", True)(0), Button).PerformClick()
                                           dobleClicEnElTexto(control(f, "dgvLibros"), 1, 0)
                                           f.Close()
                                       End Sub
        acciones("FormaLibros") = Sub(f)
                                      pasos.Add(control(f, "txtNuli").Text & " " & control(f, "txtTITU").Text)
                                      control(f, "txtTITU").Text = "ZZGT ISLA EDITADA"
                                      CType(f, FendeTec.FormaLibros).btnAceptar_Click(f, EventArgs.Empty)
                                      llamar(f, "btnProx_Click", f, EventArgs.Empty)
                                      pasos.Add(control(f, "txtNuli").Text & " " & control(f, "txtTITU").Text)
                                      control(f, "txtNuli").Text = "970001"
                                      llamar(f, "btnBuscar_Click", f, EventArgs.Empty)
                                      pasos.Add(control(f, "txtNuli").Text & " " & control(f, "txtTITU").Text)
                                      f.Close()
                                  End Sub
        menu("ModificarCatálogoToolStripMenuItem_Click")
        Assert.Equal(New String() {"970001 ZZGT ISLA", "970002 ZZGT OTRO", "970001 ZZGT ISLA EDITADA"}, pasos.ToArray())
        Assert.Empty(mensajes)
    End Sub

    ' Closing the document opened with a double click on its title, and a new search after a
    ' click on a title, leave a list that can still paint itself (under Mono its paint failed once
    ' the columns were gone, and the program closed).
    <Fact>
    Public Sub CerrarElDocumentoAbiertoDejaUnaListaQueSePinta()
        acciones("FormaBuscarLibro") = Sub(f)
                                           control(f, "txtBusqueda").Text = "970001"
                                           Dim buscar = CType(control(f, "BarradeBusquedaLibros1").Controls.Find("btnBuscar", True)(0), Button)
                                           buscar.PerformClick()
                                           Dim grid = CType(control(f, "dgvLibros"), DataGridView)
                                           grid.CurrentCell = grid.Rows(0).Cells(2)
                                           llamar(f, "dgvLibros_CellDoubleClick", f, New DataGridViewCellEventArgs(2, 0))
                                           grid.DrawToBitmap(New System.Drawing.Bitmap(grid.Width, grid.Height), grid.ClientRectangle)
                                           buscar.PerformClick()
                                           grid.CurrentCell = grid.Rows(0).Cells(2)
                                           AddHandler Application.ThreadException, Sub(s, e) mensajes.Add(e.Exception.Message)
                                           buscar.PerformClick()
                                           f.Close()
                                       End Sub
        acciones("FormaLibros") = Sub(f) llamar(f, "btnSalir_Click", f, EventArgs.Empty)
        menu("ModificarCatálogoToolStripMenuItem_Click")
        Assert.Empty(mensajes)
    End Sub

    ' J54, J66: Limpiar in a document opened from the list, then closing it, leaves no message,
    ' and the next search lists the documents.
    <Fact>
    Public Sub J54_LimpiarEnElDocumentoAbiertoDesdeLaLista()
        Dim filas As Integer
        acciones("FormaBuscarLibro") = Sub(f)
                                           control(f, "txtBusqueda").Text = "970001"
                                           Dim buscar = CType(control(f, "BarradeBusquedaLibros1").Controls.Find("btnBuscar", True)(0), Button)
                                           buscar.PerformClick()
                                           Dim grid = CType(control(f, "dgvLibros"), DataGridView)
                                           grid.CurrentCell = grid.Rows(0).Cells(2)
                                           llamar(f, "dgvLibros_CellDoubleClick", f, New DataGridViewCellEventArgs(2, 0))
                                           buscar.PerformClick()
                                           filas = grid.Rows.Count
                                           f.Close()
                                       End Sub
        acciones("FormaLibros") = Sub(f)
                                      llamar(f, "btnLimpiar_Click", f, EventArgs.Empty)
                                      llamar(f, "btnSalir_Click", f, EventArgs.Empty)
                                  End Sub
        menu("ModificarCatálogoToolStripMenuItem_Click")
        Assert.Empty(mensajes)
        Assert.Equal(1, filas)
    End Sub

    ' J54, J59: after Buscar by number, or Buscar with no number and a move to the last document,
    ' Aceptar saves the document shown and leaves the one opened first as it was.
    <Fact>
    Public Sub J54_J59_AceptarGuardaElDocumentoMostradoTrasBuscarYRecorrer()
        editar(970001, Sub(f)
                           control(f, "txtNuli").Text = "970002"
                           llamar(f, "btnBuscar_Click", f, EventArgs.Empty)
                           f.btnModificar_Click(f, EventArgs.Empty)
                           f.btnAceptar_Click(f, EventArgs.Empty)
                           control(f, "txtNuli").Text = ""
                           llamar(f, "btnBuscar_Click", f, EventArgs.Empty)
                           llamar(f, "btnLast_Click", f, EventArgs.Empty)
                           f.btnModificar_Click(f, EventArgs.Empty)
                           control(f, "txtTITU").Text = "ZZGT OTRO EDITADO"
                           f.btnAceptar_Click(f, EventArgs.Empty)
                       End Sub)
        Assert.Empty(mensajes)
        Using db As New syverexEntities
            Assert.Equal({"ZZGT ISLA", "ZZGT OTRO EDITADO"}, {db.LIBROS.Find(970001.0).TITU, db.LIBROS.Find(970002.0).TITU})
        End Using
    End Sub

    ' J56, J66: a book opened for editing keeps its third author when saved, and when its type is
    ' changed to Música (whose layout names that box Orquesta) and saved.
    <Fact>
    Public Sub J56_AceptarConservaElTercerAutor()
        ejecutar("UPDATE LIBROS SET AUT2 = 'ZZGT TERCERO' WHERE NULI = 970001")
        editar(970001, "btnAceptar_Click")
        Using db As New syverexEntities
            Assert.Equal("ZZGT TERCERO", db.LIBROS.Find(970001.0).AUT2)
        End Using
        editar(970001, Sub(f)
                           llamar(f, "cmbTipo_DropDown", f, EventArgs.Empty)
                           elegir(f, control(f, "cmbTipo"), 3S, "cmbTipo_SelectionChangeCommitted")
                           f.btnAceptar_Click(f, EventArgs.Empty)
                       End Sub)
        Using db As New syverexEntities
            Assert.Equal({"ZZGT TERCERO", "3"}, {db.LIBROS.Find(970001.0).AUT2, CStr(db.LIBROS.Find(970001.0).TIPO)})
        End Using
    End Sub

    ' J56: the first item of the genre, audience and language lists (Novela, Todos los públicos,
    ' Catalán) is stored when picked.
    <Fact>
    Public Sub J56_ElPrimerElementoDeCadaListaSeGuarda()
        ejecutar("UPDATE LIBROS SET GENE = 5, PUBL = 2, IDIO = 1 WHERE NULI = 970001")
        editar(970001, Sub(f)
                           For Each par In {({"cmbGene", "cmbGene_SelectionChangeCommitted"}), ({"cmbPUBL", "cmbPUBL_SelectionChangeCommitted"}), ({"cmbIdio", "cmbIdio_SelectionChangeCommitted"})}
                               llamar(f, par(0) & "_DropDown", f, EventArgs.Empty)
                               CType(control(f, par(0)), ComboBox).SelectedIndex = 0
                               llamar(f, par(1), f, EventArgs.Empty)
                           Next
                           f.btnAceptar_Click(f, EventArgs.Empty)
                       End Sub)
        Using db As New syverexEntities
            Dim l = db.LIBROS.Find(970001.0)
            Assert.Equal({4, 1, 4}, {l.GENE, l.PUBL, l.IDIO})
        End Using
    End Sub

    ' J51, J56, J59: a click on the genre, audience and language lists with no pick keeps what is
    ' stored, and opening the language list keeps the genre picked.
    <Fact>
    Public Sub J56_AbrirUnaListaSinElegirNoCambiaElDocumento()
        Dim genero As String = Nothing
        ejecutar("UPDATE LIBROS SET GENE = 5, PUBL = 2, IDIO = 1 WHERE NULI = 970001")
        editar(970001, Sub(f)
                           For Each manejador In {"cmbGene_Click", "cmbGene_DropDown", "cmbPUBL_Click", "cmbPUBL_DropDown", "cmbIdio_DropDown"}
                               llamar(f, manejador, f, EventArgs.Empty)
                           Next
                           f.btnAceptar_Click(f, EventArgs.Empty)
                       End Sub)
        editar(970002, Sub(f)
                           llamar(f, "cmbGene_DropDown", f, EventArgs.Empty)
                           CType(control(f, "cmbGene"), ComboBox).SelectedValue = 7
                           llamar(f, "cmbGene_SelectionChangeCommitted", f, EventArgs.Empty)
                           llamar(f, "cmbIdio_DropDown", f, EventArgs.Empty)
                           genero = control(f, "cmbGene").Text
                           f.btnAceptar_Click(f, EventArgs.Empty)
                       End Sub)
        Using db As New syverexEntities
            Dim l = db.LIBROS.Find(970001.0)
            Assert.Equal({5, 2, 1}, {l.GENE, l.PUBL, l.IDIO})
            Assert.Equal(7, db.LIBROS.Find(970002.0).GENE)
        End Using
        Assert.Equal("Ensayo", genero)
    End Sub

    ' J60: Imprimir shows the card of the document on screen, through Imprimir Fichas' report.
    <Fact>
    Public Sub J60_ImprimirMuestraLaFichaDelDocumento()
        Dim reporte As String = Nothing
        acciones("FormaReporte") = Sub(f)
                                       reporte = miembro(f, "CrystalReportViewer1").ReportSource.ToString()
                                       f.Close()
                                   End Sub
        editar(970001, "btnImprimir_Click")
        Assert.Contains("AUTORI.rpt", reporte)
        Assert.Contains("ZZGT ISLA", reporte)
        Assert.DoesNotContain("ZZGT OTRO", reporte)
    End Sub

    ' J57: Eliminar deletes a document that is not on loan.
    <Fact>
    Public Sub J57_EliminarBorraElDocumento()
        editar(970002, "btnEliminar_Click")
        Assert.Equal(New String() {"Está seguro de eliminar este registro", "Registro eliminado con exito"}, mensajes.ToArray())
        Using db As New syverexEntities
            Assert.Null(db.LIBROS.Find(970002.0))
        End Using
    End Sub

    ' J56: a document whose year is not a number ("s.f.") opens and is saved with that year.
    <Fact>
    Public Sub J56_UnAnoQueNoEsNumeroSeAbreYSeGuarda()
        ejecutar("UPDATE LIBROS SET ANOP = 's.f.' WHERE NULI = 970001")
        editar(970001, Sub(f)
                           f.btnModificar_Click(f, EventArgs.Empty)
                           f.btnAceptar_Click(f, EventArgs.Empty)
                       End Sub)
        Assert.Empty(mensajes)
        Using db As New syverexEntities
            Assert.Equal("s.f.", db.LIBROS.Find(970001.0).ANOP)
        End Using
    End Sub

    ' J56: Copiar on a document with no cover copies nothing and doesn't fail.
    <Fact>
    Public Sub J56_CopiarSinPortadaNoFalla()
        editar(970002, "CopiarToolStripMenuItem_Click")
        Assert.Empty(mensajes)
    End Sub

    ' Eliminar that fails for another reason than a loan says so, not that loans are pending.
    <Fact>
    Public Sub EliminarSinNumeroNoCulpaALosPrestamos()
        editar(970002, Sub(f)
                           control(f, "txtNuli").Text = ""
                           llamar(f, "btnEliminar_Click", f, EventArgs.Empty)
                       End Sub)
        Assert.Equal(2, mensajes.Count)
        Assert.StartsWith("Error:", mensajes(1))
        Using db As New syverexEntities
            Assert.NotNull(db.LIBROS.Find(970002.0))
        End Using
    End Sub

    ' A document on loan is not deleted: the program says it has loans pending.
    <Fact>
    Public Sub UnDocumentoPrestadoNoSeElimina()
        editar(970001, "btnEliminar_Click")
        Assert.Equal(New String() {"Está seguro de eliminar este registro", "No puede eliminar libro, ya que tiene prestamos pendientes"}, mensajes.ToArray())
        Using db As New syverexEntities
            Assert.NotNull(db.LIBROS.Find(970001.0))
        End Using
    End Sub

    ' J58: Duplicar copies the document under the next number with its contents, references and
    ' cover.
    <Fact>
    Public Sub J58_DuplicarCopiaConContenidoReferenciasYPortada()
        Using bmp As New System.Drawing.Bitmap(10, 10)
            bmp.Save(IO.Path.Combine(carpeta, "00970001.gif"), System.Drawing.Imaging.ImageFormat.Gif)
        End Using
        ejecutar("UPDATE LIBROS SET FOTO = '00970001.gif' WHERE NULI = 970001")
        Dim copia As Double = editar(970001, "btnDuplicar_Click")
        Assert.Equal(970003, copia)
        Using db As New syverexEntities
            Dim l = db.LIBROS.Find(copia)
            Assert.Equal("ZZGT ISLA", l.TITU)
            Assert.Equal("ZZGT CONTENIDO", db.CONTENIDO.Find(copia).CONTMEMO)
            Assert.Equal(New Double() {1}, db.Database.SqlQuery(Of Double)("SELECT NURE FROM CL_REFE WHERE NULI = 970003").ToArray())
            Assert.True(IO.File.Exists(IO.Path.Combine(carpeta, l.FOTO)), "sin portada")
        End Using
    End Sub

    ' J107, J108, J115: Alta de Socios saves the new member with today as join date, a renewal a
    ' year on and the photo chosen with Subir foto, saved in the members' folder.
    <Fact>
    Public Sub J107_AltaDeSocioConFoto()
        Dim alta As String = Nothing
        acciones("FormaSocios") = Sub(f)
                                      alta = control(f, "txtALTA").Text
                                      control(f, "txtNOMB").Text = "ZZGT NUEVA"
                                      control(f, "txtAPEL").Text = "ZZGT SOCIA"
                                      elegirArchivo(f, "btnSubirFoto_Click")
                                      CType(f, FendeTec.FormaSocios).btnAceptar_Click(f, EventArgs.Empty)
                                      f.Close()
                                  End Sub
        menu("AltaDeSociosToolStripMenuItem_Click")
        Assert.Empty(mensajes)
        Assert.Equal(Today.ToShortDateString(), alta)
        Using db As New syverexEntities
            Dim s = db.SOCIOS.Single(Function(x) x.NOMB = "ZZGT NUEVA")
            Assert.Equal(New String() {"ZZGT SOCIA", CInt(s.NUSO).ToString().PadLeft(8, "0"c) & ".gif"}, New String() {s.APEL, s.foto})
            Assert.Equal(Today.AddMonths(12), s.BAJA.Value)
            Assert.True(IO.File.Exists(IO.Path.Combine(carpeta, s.foto)), "sin foto")
        End Using
    End Sub

    ' J117, J109, J110, J113: Modificación datos a Socios finds the member by surname and opens the
    ' record; Aceptar saves the change. Buscar with no number loads all members, Primero and
    ' Último step through them, and a change to the member reached is saved on that member.
    <Fact>
    Public Sub J117_ModificarSocioYRecorrerLosSocios()
        Dim pasos As New List(Of String)
        Dim cuantos As Integer
        acciones("FormaBuscarSocios") = Sub(f)
                                            control(f, "txtSocio").Text = "ZZGT"
                                            llamar(f, "btnBuscar_Click", f, EventArgs.Empty)
                                            llamar(f, "seleccionarSocio")
                                            f.Close()
                                        End Sub
        acciones("FormaSocios") = Sub(f)
                                      Dim socios = CType(f, FendeTec.FormaSocios)
                                      pasos.Add(control(f, "txtNuso").Text & " " & control(f, "txtNOMB").Text)
                                      control(f, "txtTELE").Text = "600970001"
                                      socios.btnAceptar_Click(f, EventArgs.Empty)
                                      control(f, "txtNuso").Text = ""
                                      llamar(f, "btnBuscar_Click", f, EventArgs.Empty)
                                      llamar(f, "btnFirst_Click", f, EventArgs.Empty)
                                      pasos.Add(socios.Nuso & " " & control(f, "txtNOMB").Text)
                                      llamar(f, "btnLast_Click", f, EventArgs.Empty)
                                      pasos.Add(socios.Nuso & " " & control(f, "txtNOMB").Text)
                                      control(f, "txtOBSE").Text = "ZZGT OBSERVACION"
                                      socios.btnAceptar_Click(f, EventArgs.Empty)
                                      f.Close()
                                  End Sub
        Using db As New syverexEntities
            cuantos = db.SOCIOS.Count()
        End Using
        menu("ModificaciónDatosASociosToolStripMenuItem_Click")
        Using db As New syverexEntities
            Dim s = db.SOCIOS.Find(970001.0)
            Assert.Equal(New String() {"600970001", "ZZGT OBSERVACION"}, New String() {s.TELE, s.OBSE})
            Assert.Equal(cuantos, db.SOCIOS.Count())
            Dim primero = db.SOCIOS.OrderBy(Function(x) x.NUSO).First()
            Assert.Equal(New String() {"970001 ZZGT NOMBRE", primero.NUSO & " " & primero.NOMB, "970001 ZZGT NOMBRE"}, pasos.ToArray())
        End Using
        Assert.Empty(mensajes)
    End Sub

    ' An empty required field gets the program's message: Enviar Email needs the Email box filled,
    ' and the tick is taken off again.
    <Fact>
    Public Sub EnviarEmailSinCorreoPideElCorreo()
        Dim marcado As Boolean = True
        conDialogos(Sub()
                        Using forma As New FendeTec.FormaSocios()
                            forma.Show()
                            Dim casilla = CType(control(forma, "CheckBox2"), CheckBox)
                            casilla.Checked = True
                            llamar(forma, "CheckBox2_Click", casilla, EventArgs.Empty)
                            marcado = casilla.Checked
                        End Using
                    End Sub)
        Assert.Equal(New String() {"Debe llenar la casilla de Email"}, mensajes.ToArray())
        Assert.False(marcado)
    End Sub

    ' J111: Eliminar deletes the member (one with no loans).
    <Fact>
    Public Sub J111_EliminarSocio()
        ejecutar("INSERT INTO SOCIOS (NUSO, APEL, NOMB, CARN, USARE) VALUES (970002, 'ZZGT BAJA', 'ZZGT', 0, 0)")
        conDialogos(Sub()
                        Using forma As New FendeTec.FormaSocios()
                            forma.Nuso = 970002
                            forma.Show()
                            llamar(forma, "btnEliminar_Click", forma, EventArgs.Empty)
                            Assert.Equal("", control(forma, "txtNOMB").Text)
                        End Using
                    End Sub)
        Using db As New syverexEntities
            Assert.Null(db.SOCIOS.Find(970002.0))
        End Using
    End Sub

    ' J112, J115: Limpiar on the member being edited starts a new one: Aceptar adds it with the photo
    ' chosen, named by its new number, and the member shown before stays as it was.
    <Fact>
    Public Sub J112_LimpiarYAceptarAgregaUnSocioNuevo()
        conDialogos(Sub()
                        Using forma As New FendeTec.FormaSocios()
                            forma.Nuso = 970001
                            forma.Show()
                            CType(control(forma, "btnLimpiar"), Button).PerformClick()
                            control(forma, "txtNOMB").Text = "ZZGT NUEVA"
                            control(forma, "txtAPEL").Text = "ZZGT LIMPIO"
                            elegirArchivo(forma, "btnSubirFoto_Click")
                            forma.btnAceptar_Click(forma, EventArgs.Empty)
                        End Using
                    End Sub)
        Using db As New syverexEntities
            Assert.Equal("ZZGT APELLIDO", db.SOCIOS.Find(970001.0).APEL)
            Dim s = db.SOCIOS.Single(Function(x) x.APEL = "ZZGT LIMPIO")
            Assert.True(IO.File.Exists(IO.Path.Combine(carpeta, CInt(s.NUSO).ToString().PadLeft(8, "0"c) & ".gif")), "sin foto")
        End Using
    End Sub

    ' J116: Cancelar drops the edit: the member is shown as stored and the form is back to browsing.
    <Fact>
    Public Sub J116_CancelarMuestraElSocioGuardado()
        Dim estado As String = Nothing
        conDialogos(Sub()
                        Using forma As New FendeTec.FormaSocios()
                            forma.Nuso = 970001
                            forma.Show()
                            control(forma, "txtNOMB").Text = "ZZGT CAMBIO"
                            CType(control(forma, "btnCancelar"), Button).PerformClick()
                            estado = control(forma, "txtNOMB").Text & " " & control(forma, "txtNOMB").Enabled & " " & control(forma, "btnModificar").Enabled
                        End Using
                    End Sub)
        Assert.Equal("ZZGT NOMBRE False True", estado)
    End Sub

    ' J167–J170: Nuevo Usuario creates a user with the menus checked in the tree (checking a menu
    ' checks its items); logging in as that user shows only those menus.
    <Fact>
    Public Sub J167_UnUsuarioNuevoSoloVeLosMenusPermitidos()
        Dim visibles As New List(Of String)
        acciones("FormaNuevoUsuario") = Sub(f)
                                            control(f, "txtUsuario").Text = "zzgt"
                                            control(f, "txtEmail").Text = "zzgt@localhost"
                                            control(f, "txtClave").Text = "clave"
                                            control(f, "txtConfirmacionClave").Text = "clave"
                                            Dim arbol = CType(control(f, "TreeViewMenu"), TreeView)
                                            Dim gestion = arbol.Nodes.Cast(Of TreeNode)().Single(Function(n) n.Text = "Gestion")
                                            gestion.Checked = True
                                            gestion.Nodes.Cast(Of TreeNode)().Single(Function(n) n.Text = "Proceso Rapido").Checked = False
                                            llamar(f, "aceptar_Click", f, EventArgs.Empty)
                                            f.Close()
                                        End Sub
        menu("NuevoUsuarioToolStripMenuItem_Click")
        Assert.Equal(New String() {"Registro agregado con exito"}, mensajes.ToArray())
        Dim rutinas As PropertyInfo = GetType(FendeTec.FormaLogin).Assembly.GetType("FendeTec.rutinasComunes").GetProperty("nombreUsuario", privado)
        Dim anterior As Object = rutinas.GetValue(Nothing)
        Try
            conDialogos(Sub()
                            Using login As New FendeTec.FormaLogin()
                                control(login, "txtNombreUsuario").Text = "zzgt"
                                control(login, "txtClaveUsuario").Text = "clave"
                                llamar(login, "OK_Click", login, EventArgs.Empty)
                                Assert.Equal(DialogResult.OK, login.DialogResult)
                            End Using
                            Using principal As New FendeTec.FormaMenuPrincipal()
                                principal.Show()
                                For Each item In CType(control(principal, "MenuStrip1"), MenuStrip).Items.OfType(Of ToolStripMenuItem)().Where(Function(i) i.Available)
                                    visibles.Add(CStr(item.Tag) & ": " & String.Join(", ", item.DropDownItems.OfType(Of ToolStripMenuItem)().Where(Function(i) i.Available).Select(Function(i) CStr(i.Tag))))
                                Next
                            End Using
                        End Sub)
        Finally
            rutinas.SetValue(Nothing, anterior)
        End Try
        Assert.Equal("Gestion: Consultar Ficheros, Buscar Catalogo, Devolver Prestamo, Renovar Prestamo, Salir", visibles(0))
        Assert.Equal(1, visibles.Where(Function(v) Not v.StartsWith("Ayuda")).Count())
    End Sub

    ' J167: two different passwords, and Aceptar clicked from the confirmation box: the mismatch is
    ' shown once and no user is saved with the cleared (empty) password.
    <Fact>
    Public Sub J167_ClavesDistintasNoGuardanElUsuario()
        conDialogos(Sub()
                        Using forma As New FendeTec.FormaNuevoUsuario()
                            forma.Show()
                            control(forma, "txtUsuario").Text = "zzgt"
                            control(forma, "txtClave").Text = "clave"
                            control(forma, "txtConfirmacionClave").Text = "otra"
                            control(forma, "txtConfirmacionClave").Focus()
                            ' As a mouse click: focus moves to the button first, and the click
                            ' follows only if it got there.
                            Dim boton = CType(control(forma, "btnAceptar"), Button)
                            If boton.Focus() Then boton.PerformClick()
                        End Using
                    End Sub)
        Assert.Equal(New String() {"Clave y confirmación son diferentes"}, mensajes.ToArray())
        Assert.False((New Servicios.dataAccessHandler.DALUSUARIO).existe("zzgt"))
    End Sub

    ' J169: Eliminar in the user form deletes the user and its permissions.
    <Fact>
    Public Sub J169_EliminarUsuario()
        Assert.True((New Servicios.dataAccessHandler.DALUSUARIO).insertar("zzgt", "", "clave"))
        Assert.True((New Servicios.dataAccessHandler.DALUSUARIO).insertar_permiso("zzgt", "Ayuda"))
        Dim id As Integer = (New Servicios.dataAccessHandler.DALUSUARIO).idusuario("zzgt")
        conDialogos(Sub()
                        Using forma As New FendeTec.FormaNuevoUsuario()
                            forma.Show()
                            control(forma, "txtUsuario").Text = "zzgt"
                            llamar(forma, "eliminar_Click", forma, EventArgs.Empty)
                        End Using
                    End Sub)
        Assert.Equal(New String() {"Esta seguro de eliminar usuario", "Usuario eliminado con exito"}, mensajes.ToArray())
        Assert.False((New Servicios.dataAccessHandler.DALUSUARIO).existe("zzgt"))
        Using db As New syverexEntities
            Assert.False(db.permisosusuario.Any(Function(p) p.Idusuario = id))
        End Using
    End Sub

    ' J171: the icon beside the user name opens the user search; the user found by part of its
    ' name and picked there is loaded.
    <Fact>
    Public Sub J171_LaLupaBuscaYCargaElUsuario()
        Assert.True((New Servicios.dataAccessHandler.DALUSUARIO).insertar("zzgt", "zzgt@localhost", "clave"))
        Dim cargado As String = Nothing
        acciones("FormaBuscarUsuarios") = Sub(f)
                                              control(f, "txtUsuario").Text = "zzg"
                                              llamar(f, "btnBuscar_Click", f, EventArgs.Empty)
                                              llamar(f, "seleccionarUsuario")
                                              f.Close()
                                          End Sub
        acciones("FormaNuevoUsuario") = Sub(f)
                                            cargado = control(f, "txtUsuario").Text & " " & control(f, "txtEmail").Text
                                            f.Close()
                                        End Sub
        conDialogos(Sub()
                        Using forma As New FendeTec.FormaNuevoUsuario()
                            forma.Show()
                            CType(control(forma, "Button1"), Button).PerformClick()
                        End Using
                    End Sub)
        Assert.Equal("zzgt zzgt@localhost", cargado)
    End Sub

    ' J125, J126: Marcar y Desmarcar opens on the first field, named in the range labels; it marks
    ' the documents whose title lies in the range and shows how many are marked; Desmarcar on the
    ' same range takes the mark off again.
    <Fact>
    Public Sub J126_MarcarYDesmarcarUnRango()
        Dim contados As New List(Of String)
        Dim marcados As New List(Of Boolean)
        acciones("FormaMarcarDesmarcar") = Sub(f)
                                               contados.Add(control(f, "lblEmpezarCon").Text)
                                               CType(control(f, "cmbSeleccion"), ComboBox).SelectedValue = 2L
                                               control(f, "txtDesde").Text = "ZZGT I"
                                               control(f, "txtHasta").Text = "ZZGT I"
                                               llamar(f, "btnAceptar_Click", f, EventArgs.Empty)
                                               contados.Add(control(f, "lblMarcados").Text)
                                               marcados.AddRange(marca(970001, 970002))
                                               llamar(f, "RadioButton2_Click", f, EventArgs.Empty)
                                               llamar(f, "btnAceptar_Click", f, EventArgs.Empty)
                                               contados.Add(control(f, "lblMarcados").Text)
                                               marcados.AddRange(marca(970001, 970002))
                                               f.Close()
                                           End Sub
        ejecutar("UPDATE LIBROS SET FICH = 0")
        menu("MarcarYDesmarcarToolStripMenuItem_Click")
        Assert.Equal(New String() {"Autor: empezar con", "1", "0"}, contados.ToArray())
        Assert.Equal(New Boolean() {True, False, False, False}, marcados.ToArray())
    End Sub

    ' J136: Información says how many documents are marked for printing; with none marked it says
    ' so and closes.
    <Fact>
    Public Sub J136_InformacionCuentaLosMarcados()
        Dim textos As New List(Of String)
        acciones("FormaInformacion") = Sub(f)
                                           textos.Add(control(f, "txtMarcados").Text)
                                           f.Close()
                                       End Sub
        ejecutar("UPDATE LIBROS SET FICH = 0", "UPDATE LIBROS SET FICH = 1 WHERE NULI IN (970001, 970002)")
        menu("InformaciónToolStripMenuItem_Click")
        ejecutar("UPDATE LIBROS SET FICH = 0")
        menu("InformaciónToolStripMenuItem_Click")
        Assert.Equal("Hay 2 marcados para imprimir", textos(0))
        Assert.Equal(New String() {"No hay registros marcados para imprimir"}, mensajes.ToArray())
    End Sub

    ' J147–J150: Añadir Modelos opens the first letter template; the first Aceptar saves the
    ' change on it and the second adds a copy; Anterior and Siguiente step through the templates and
    ' Eliminar deletes the one shown.
    <Fact>
    Public Sub J147_J150_ModelosDeCarta()
        Dim original As MODELOS
        Dim numeros As List(Of Double)
        Using db As New syverexEntities
            original = db.MODELOS.AsNoTracking().OrderBy(Function(m) m.numo).First()
            numeros = db.MODELOS.Select(Function(m) m.numo).ToList()
        End Using
        Dim pasos As New List(Of String)
        acciones("FormaModelodeCorrespondencia") = Sub(f)
                                                       pasos.Add(control(f, "txtNUMO").Text)
                                                       control(f, "txtPAR1").Text = "ZZGT PARRAFO"
                                                       llamar(f, "btnAceptar_Click", f, EventArgs.Empty)
                                                       llamar(f, "btnAceptar_Click", f, EventArgs.Empty)
                                                       pasos.Add(control(f, "txtNUMO").Text)
                                                       llamar(f, "btnPrevio_Click", f, EventArgs.Empty)
                                                       pasos.Add(control(f, "txtNUMO").Text)
                                                       For i As Integer = 1 To numeros.Count
                                                           llamar(f, "btnProximo_Click", f, EventArgs.Empty)
                                                       Next
                                                       pasos.Add(control(f, "txtNUMO").Text & " " & control(f, "txtPAR1").Text)
                                                       llamar(f, "btnEliminar_Click", f, EventArgs.Empty)
                                                       f.Close()
                                                   End Sub
        Try
            menu("AñadirModelosToolStripMenuItem_Click")
            Using db As New syverexEntities
                Dim copia = numeros.Max() + 1
                Assert.Equal(New String() {CStr(original.numo), CStr(copia), CStr(original.numo), copia & " ZZGT PARRAFO"}, pasos.ToArray())
                Assert.Equal("ZZGT PARRAFO", db.MODELOS.Find(original.numo).PAR1)
                Assert.Null(db.MODELOS.Find(copia))
                Assert.Equal(New String() {"Está seguro de eliminar el modelo", "Registro eliminado con exito"}, mensajes.ToArray())
            End Using
        Finally
            Using db As New syverexEntities
                db.MODELOS.RemoveRange(db.MODELOS.Where(Function(m) Not numeros.Contains(m.numo)))
                db.Entry(db.MODELOS.Find(original.numo)).CurrentValues.SetValues(original)
                db.SaveChanges()
            End Using
        End Try
    End Sub

    ' J183: Información de la Biblioteca counts the documents of each kind, the members, loans and
    ' reservations.
    <Fact>
    Public Sub J183_InformacionDeLaBiblioteca()
        Dim filas As New Dictionary(Of String, String)
        acciones("FormaInformacionGeneral") = Sub(f)
                                                  For Each r As DataGridViewRow In CType(control(f, "DataGridView1"), DataGridView).Rows
                                                      filas(CStr(r.Cells("Base_de_Datos").Value)) = CStr(r.Cells("Ejemplares").FormattedValue)
                                                  Next
                                                  f.Close()
                                              End Sub
        menu("InformaciónDeLaBibliotecaToolStripMenuItem_Click")
        Using db As New syverexEntities
            Assert.Equal(db.LIBROS.Count().ToString(), filas("Total de documentos"))
            Assert.Equal(db.LIBROS.Count(Function(l) l.TIPO = 0).ToString(), filas("Libros"))
            Assert.Equal(db.SOCIOS.Count().ToString(), filas("Socios"))
            Assert.Equal(db.ALUMNOS.Count().ToString(), filas("Préstamos"))
        End Using
    End Sub

    ' J159 and the main window's timers: Barra de Botones hides and shows the button panel; the
    ' clock shows the time; the session timer records this program's session when it is missing.
    <Fact>
    Public Sub J159_BarraDeBotonesRelojYSesion()
        Dim estados As New List(Of Boolean)
        Dim hora As String = Nothing
        Dim maquina As String = Environment.MachineName
        Dim pid As Integer = Process.GetCurrentProcess().Id
        Dim rutinas As PropertyInfo = GetType(FendeTec.FormaLogin).Assembly.GetType("FendeTec.rutinasComunes").GetProperty("nombreUsuario", privado)
        Dim anterior As Object = rutinas.GetValue(Nothing)
        rutinas.SetValue(Nothing, "admin")
        Try
            conDialogos(Sub()
                            Using principal As New FendeTec.FormaMenuPrincipal()
                                principal.Show()
                                Dim opcion = CType(miembro(principal, "BarraDeBotonesToolStripMenuItem"), ToolStripMenuItem)
                                For i As Integer = 1 To 2
                                    llamar(principal, "BarraDeBotonesToolStripMenuItem_Click", opcion, EventArgs.Empty)
                                    estados.AddRange({control(principal, "PaneldeBotones1").Visible, opcion.Checked})
                                Next
                                llamar(principal, "Timer2_Tick", principal, EventArgs.Empty)
                                hora = CType(miembro(principal, "ToolStripStatusLabel2"), ToolStripStatusLabel).Text
                                ejecutar("DELETE FROM conexionusuarios WHERE nombremaquina = '" & maquina & "' AND idproceso = " & pid)
                                llamar(principal, "Timer1_Tick", principal, EventArgs.Empty)
                            End Using
                        End Sub)
        Finally
            rutinas.SetValue(Nothing, anterior)
        End Try
        Assert.Equal(New Boolean() {False, False, True, True}, estados.ToArray())
        Assert.InRange((Now - Date.Parse(hora)).Duration().TotalSeconds, 0, 5)
        Using db As New syverexEntities
            Assert.Equal(1, db.conexionusuarios.Count(Function(c) c.nombremaquina = maquina And c.idproceso = pid And c.idusuario = 1))
        End Using
        Assert.Empty(mensajes)
    End Sub

    Private Shared Function marca(ParamArray nulis As Double()) As Boolean()
        Using db As New syverexEntities
            Return nulis.Select(Function(n) db.LIBROS.Find(n).FICH).ToArray()
        End Using
    End Function

    ' --- helpers ---

    ' Picks the combo's row with the given value and runs its selection handler, as a click does.
    Private Shared Sub elegir(f As Form, combo As Control, valor As Object, manejador As String)
        Dim c = CType(combo, ComboBox)
        c.SelectedValue = valor
        llamar(f, manejador, c, EventArgs.Empty)
    End Sub

    ' Runs the button that opens the file chooser, which the watcher answers with the test picture.
    ' The chooser starts in an empty folder, with no file name left from a previous choice to take
    ' it back to the picture's folder (Mono's file view makes thumbnails of the pictures it shows on
    ' a thread of its own, which fails once the chooser has closed).
    Private Sub elegirArchivo(f As Form, manejador As String)
        archivoElegido = imagen
        Dim dialogo = CType(f.GetType().GetProperty("OpenFileDialog1", privado).GetValue(f), FileDialog)
        dialogo.InitialDirectory = IO.Directory.CreateDirectory(IO.Path.Combine(carpeta, "vacia")).FullName
        dialogo.FileName = ""
        llamar(f, manejador, f, EventArgs.Empty)
    End Sub

    ' Opens FormaLibros on a document as FormaBuscarLibro does and runs one of its buttons (or the
    ' steps given); returns the number shown afterwards.
    Private Function editar(nuli As Double, manejador As String) As Double
        Return editar(nuli, Sub(f) llamar(f, manejador, f, EventArgs.Empty))
    End Function

    Private Function editar(nuli As Double, pasos As Action(Of FendeTec.FormaLibros)) As Double
        Dim numero As Double
        conDialogos(Sub()
                        Using forma As New FendeTec.FormaLibros()
                            forma.Nuli = nuli
                            forma.modificando = True
                            forma.Show()
                            pasos(forma)
                            numero = CDbl("0" & control(forma, "txtNuli").Text)
                        End Using
                    End Sub)
        Return numero
    End Function

    Private Sub cambiarParametros(portadas As String, socios As String)
        Using db As New syverexEntities
            Dim p = db.parametros.Single()
            p.rutaPortadas = portadas
            p.rutaSocios = socios
            db.SaveChanges()
        End Using
    End Sub

    Private Shared Sub ejecutar(ParamArray sentencias As String())
        Using dc As New datos.syverexEntities
            For Each s In sentencias
                dc.Database.ExecuteSqlCommand(s)
            Next
        End Using
    End Sub

    Private Sub menu(manejador As String)
        conDialogos(Sub()
                        Using principal As New FendeTec.FormaMenuPrincipal
                            llamar(principal, manejador, principal, EventArgs.Empty)
                        End Using
                    End Sub)
    End Sub

    ' Runs the job on an STA thread with a timer that answers each modal dialog as it opens.
    Private Sub conDialogos(trabajo As Action)
        Dim fallo As Exception = Nothing
        Dim hilo As New Thread(
            Sub()
                Dim atendidos As New HashSet(Of Form)
                Dim vistos As New HashSet(Of Form)
                Dim vigia As New System.Windows.Forms.Timer With {.Interval = 100}
                AddHandler vigia.Tick,
                    Sub()
                        atendidos.RemoveWhere(Function(f) Not f.Visible)
                        For Each f In Application.OpenForms.Cast(Of Form)().ToArray()
                            If f.Visible AndAlso f.Modal AndAlso atendidos.Add(f) Then
                                vistos.Add(f)
                                atender(f, Sub(ex) fallo = If(fallo, ex))
                            End If
                        Next
                    End Sub
                vigia.Start()
                Try
                    trabajo()
                Catch ex As Exception
                    fallo = If(fallo, ex)
                End Try
                vigia.Stop()
                ' The program leaves its dialogs to the finalizer, where Mono cannot dispose them.
                For Each f In vistos
                    f.Dispose()
                Next
            End Sub)
        hilo.SetApartmentState(ApartmentState.STA)
        hilo.Start()
        Assert.True(hilo.Join(120000), "el trabajo no terminó")
        If fallo IsNot Nothing Then Throw New Exception(fallo.Message, fallo)
    End Sub

    Private Sub atender(f As Form, alFallar As Action(Of Exception))
        Dim nombre As String = f.GetType().Name
        If nombre = "MessageBoxForm" Then
            mensajes.Add(CStr(f.GetType().GetField("msgbox_text", privado).GetValue(f)))
            Dim botones = CType(f.GetType().GetField("msgbox_buttons", privado).GetValue(f), MessageBoxButtons)
            f.DialogResult = If(botones = MessageBoxButtons.YesNo OrElse botones = MessageBoxButtons.YesNoCancel, DialogResult.Yes, DialogResult.OK)
        ElseIf nombre = "DialogForm" Then
            ' The file chooser: the dialog of the form that opened it takes the chosen picture.
            Dim dueño = Application.OpenForms.Cast(Of Form)().Last(Function(x) x IsNot f AndAlso x.Visible AndAlso x.Controls.Find("PictureBox1", True).Any())
            Dim dialogo = CType(dueño.GetType().GetProperty("OpenFileDialog1", privado).GetValue(dueño), FileDialog)
            dialogo.FileName = archivoElegido
            GetType(FileDialog).GetField("disable_form_closed_event", privado).SetValue(dialogo, True)
            f.DialogResult = DialogResult.OK
        ElseIf acciones.ContainsKey(nombre) Then
            f.BeginInvoke(New MethodInvoker(Sub()
                                                Try
                                                    acciones(nombre)(f)
                                                Catch ex As Exception
                                                    alFallar(ex)
                                                    f.Close()
                                                End Try
                                            End Sub))
        Else
            f.DialogResult = DialogResult.Cancel
        End If
    End Sub

End Class
