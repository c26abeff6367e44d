Imports System.Reflection
Imports System.Text.RegularExpressions
Imports System.Threading
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Windows.Forms

' The report jobs: each handler runs as its button or menu item runs it, and the report document
' that reaches FormaReporte (or the export file, or the printer) must carry the headings the code
' sets and the rows of its query. Rows of their own (keys from 980001, loans in January 1998),
' deleted again after each test.
Public Class ReportesTests
    Implements IDisposable

    ''' <summary>
    ''' Public and NonPublic are combined so reflection reaches the forms' handlers and controls,
    ''' which are not public, and also the private text field of a message box read in responder.
    ''' </summary>
    Private Const privado As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance
    ''' <summary>
    ''' Texts of the message boxes that responder answered, in the order they appeared. Tests
    ''' require it to be empty or to equal an exact sequence.
    ''' </summary>
    Private ReadOnly mensajes As New List(Of String)
    ''' <summary>
    ''' Report documents taken from each FormaReporte viewer that opened during the test. muestra
    ''' and estadistica require exactly one.
    ''' </summary>
    Private ReadOnly documentos As New List(Of ReportDocument)
    ' When set, the print button of each viewer that opens is pressed before it is closed.
    Private imprimirEnVisor As Boolean

    ''' <summary>
    ''' xUnit builds a new instance for each test and calls Dispose after it, so every test starts
    ''' with these rows and with empty mensajes, documentos and imprimirEnVisor.
    ''' </summary>
    Public Sub New()
        MySqlGlue.Utf8mb3.Registrar()
        ' Deleting first means rows left by a run that stopped before Dispose do not duplicate the
        ' ones inserted next.
        borrar()
        ' Document 980001 is marked (FICH = 1) and lent now (ALUMNOS, lent on 13 January).
        ' Document 980002 was lent on 5 January and returned (ARCHPRES), and is reserved. The
        ' member is born in February. The statistics tests look for exactly these two January
        ' days.
        ejecutar("INSERT INTO SOCIOS (NUSO, APEL, NOMB, NCTO, TELE, CARN, VARO, ADUL, USARE) VALUES (980001, 'ZZRP APELLIDO', 'ZZRP NOMBRE', '2010-02-14', '600980001', 0, 'S', 'S', 0)",
                 "INSERT INTO LIBROS (NULI, AUTO, TITU, NUCO, EDIT, TIPO, FICH, CONS, DESI) VALUES " &
                 "(980001, 'ZZRP AUTOR', 'ZZRP TITULO UNO', '821', 'ZZRP EDITORIAL', 0, 1, 0, 0), (980002, 'ZZRP AUTOR', 'ZZRP TITULO DOS', '821', 'ZZRP EDITORIAL', 0, 0, 0, 0)",
                 "INSERT INTO CONTENIDO (NULI, CONTMEMO) VALUES (980001, 'ZZRP CONTENIDO')",
                 "INSERT INTO ALUMNOS (NULI, NUSO, CURS, FEDE, FEPE) VALUES (980001, 980001, 'ZZRP 1 A', '1998-01-20', '1998-01-13')",
                 "INSERT INTO ARCHPRES (NULI, NUSO, CURS, FEDE, FEPE) VALUES (980002, 980001, 'ZZRP 1 A', '1998-01-12', '1998-01-05')",
                 "INSERT INTO RESERVAS (NULI, NUSO, CURS, FEDE) VALUES (980002, 980001, 'ZZRP 1 A', '1998-01-15')",
                 "INSERT INTO REFERENC (NURE, REFE) VALUES (980001, 'ZZRP REFERENCIA')",
                 "INSERT INTO CURSOS (OCUP, SIN, NUCU) VALUES ('ZZRP CURSO', 'S', 980001)",
                 "INSERT INTO GENECINE (NUGE, NOMB, TIPO, IdGene) VALUES (980001, 'ZZRP GENERO', 1, 980001)",
                 "INSERT INTO FORMATOS (NUFO, NOMB, idForm) VALUES (980001, 'ZZRP FORMATO', 980001)",
                 "INSERT INTO IDIOMAS (NUID, NOMB, idIdio) VALUES (980001, 'ZZRP IDIOMA', 980001)",
                 "INSERT INTO CALIFICACION (NUCA, NOMB, IdCali) VALUES (32001, 'ZZRP CALIFICACION', 32001)",
                 "INSERT INTO CDU (NUCO, MATE) VALUES ('98.0001', 'ZZRP MATERIA')")
    End Sub

    ''' <summary>
    ''' Runs after each test, even one that failed, so the 98xxxx rows never stay behind.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        borrar()
    End Sub

    Private Sub borrar()
        ' The upper bound NULI < 990000 keeps these deletes off the 990001 and above rows that
        ' ProcedimientosTests uses. xUnit can run the two classes at the same time. The loan,
        ' reservation and content rows are deleted before the documents and members they point to.
        ejecutar("DELETE FROM ALUMNOS WHERE NULI >= 980001 AND NULI < 990000", "DELETE FROM ARCHPRES WHERE NULI >= 980001 AND NULI < 990000",
                 "DELETE FROM RESERVAS WHERE NULI >= 980001 AND NULI < 990000", "DELETE FROM CONTENIDO WHERE NULI >= 980001 AND NULI < 990000",
                 "DELETE FROM LIBROS WHERE NULI >= 980001 AND NULI < 990000", "DELETE FROM SOCIOS WHERE NUSO >= 980001 AND NUSO < 990000",
                 "DELETE FROM REFERENC WHERE NURE = 980001", "DELETE FROM CURSOS WHERE NUCU = 980001", "DELETE FROM GENECINE WHERE NUGE = 980001",
                 "DELETE FROM FORMATOS WHERE NUFO = 980001", "DELETE FROM IDIOMAS WHERE NUID = 980001", "DELETE FROM CALIFICACION WHERE NUCA = 32001",
                 "DELETE FROM CDU WHERE NUCO = '98.0001'")
    End Sub

    ''' <summary>
    ''' Runs the statements in order on one context. The first one that throws stops the rest,
    ''' because nothing catches it here.
    ''' </summary>
    Private Shared Sub ejecutar(ParamArray sentencias As String())
        Using dc As New datos.syverexEntities
            For Each s In sentencias
                dc.Database.ExecuteSqlCommand(s)
            Next
        End Using
    End Sub

    ' J23: the member's pending loans from the loan dialog's "Ver".
    <Fact>
    Public Sub J23_CondicionSocioVerMuestraLosPrestamosDelSocio()
        ' The form is created inside the body, so it lives on the STA thread that enHilo starts.
        ' The handler is called with a null sender, as the tests do throughout.
        muestra(Sub()
                    Using forma As New FendeTec.FormaCondicionSocio()
                        forma.NUSO = 980001
                        ' The report opens modally from inside the handler. responder, on its
                        ' timer, takes the document and closes the viewer so the call returns.
                        llamar(forma, "btnSalir_Click", Nothing, EventArgs.Empty)
                    End Using
                End Sub, "Prestamos a: ", "Devolver", "ZZRP TITULO UNO")
    End Sub

    ' J25: the record card prints the document with its contents, under the centre's name.
    <Fact>
    Public Sub J25_ConsultarFichasImprimirMuestraElResumenConSuContenido()
        ' The expected heading is read from the parameters by centro, so the test follows whatever
        ' centre name the database holds.
        muestra(Sub()
                    Using forma As New FendeTec.FormaConsultarFichas()
                        forma.Nuli = 980001
                        llamar(forma, "btnImprimir_Click", Nothing, EventArgs.Empty)
                    End Using
                End Sub, centro(), "ZZRP TITULO UNO", "CONTENIDO", "ZZRP CONTENIDO")
    End Sub

    ' J33, J41, J42, J43, J44, J138: the main menu's listings.
    <Fact>
    Public Sub J33_PrestamosPorAula()
        ' Each listing runs its handler on a fresh main window (see menu).
        muestra(Sub() menu("PréstamosPorAulaToolStripMenuItem_Click"), "Prestamos por Aula", "Curso", "ZZRP 1 A", "ZZRP TITULO UNO")
    End Sub

    <Fact>
    Public Sub J41_Reservas()
        muestra(Sub() menu("ReservasToolStripMenuItem_Click"), "Información sobre Reservas", "No. Soc", "ZZRP TITULO DOS")
    End Sub

    ' J42 lists only the documents marked as requested (DESI).
    <Fact>
    Public Sub J42_Desiderata()
        ' Only 980001 becomes requested, and 980002 keeps DESI = 0. The assertion below checks
        ' that it stays out.
        ejecutar("UPDATE LIBROS SET DESI = 1 WHERE NULI = 980001")
        muestra(Sub() menu("DesiderataToolStripMenuItem_Click"), "Documentos Solicitados", "Editorial", "ZZRP TITULO UNO")
        ' documentos(0).ToString() is the same text that comprobar searched, so this is the
        ' negative half of that check.
        Assert.DoesNotContain("ZZRP TITULO DOS", documentos(0).ToString())
    End Sub

    <Fact>
    Public Sub J43_ListadoDeLaCDUPorCDU()
        ' Ordering by CDU and ordering by subject share heading and column, so both checks look
        ' for the same texts.
        muestra(Sub() menu("CDUToolStripMenuItem_Click"), "Relacion por CDU", "Materia", "ZZRP MATERIA")
    End Sub

    <Fact>
    Public Sub J44_ListadoDeLaCDUPorMateria()
        muestra(Sub() menu("MateriaToolStripMenuItem_Click"), "Relacion por CDU", "Materia", "ZZRP MATERIA")
    End Sub

    <Fact>
    Public Sub J138_VisualizarMarcados()
        muestra(Sub() menu("VisualizarMarcadosToolStripMenuItem_Click"), "Marcados para Imprimir", "No. Registro", "ZZRP TITULO UNO")
    End Sub

    ' J36: the register book of a number range, previewed.
    <Fact>
    Public Sub J36_LibroDeRegistroVistaPrevia()
        ' The range built by rango takes in both documents, so both titles must appear.
        muestra(Sub()
                    Using forma As New FendeTec.FormaLibrodeREgistro()
                        rango(forma)
                        llamar(forma, "btnAceptar_Click", Nothing, EventArgs.Empty)
                    End Using
                End Sub, "Libro de Registro", "Editorial y Población", "ZZRP TITULO UNO", "ZZRP TITULO DOS")
    End Sub

    ' J36 with "Exportar a Excel": the report goes to REGISTRO.xls beside the program, not to the
    ' viewer (EXCEL.EXE, which opens it next, does not exist here).
    <Fact>
    Public Sub J36_LibroDeRegistroExportaAExcel()
        ' The file lives beside the program. The Finally deletes it so a later run can never pass
        ' on an old export.
        Dim archivo As String = IO.Path.Combine(Application.StartupPath, "REGISTRO.xls")
        Try
            ' enHilo is used instead of muestra because no viewer may open: documentos is required
            ' to stay empty.
            enHilo(Sub()
                       Using forma As New FendeTec.FormaLibrodeREgistro()
                           rango(forma)
                           ' The checkbox is found by reflection like every control here. It is
                           ' set before Aceptar, which reads it.
                           CType(miembro(forma, "chkExportarExcel"), CheckBox).Checked = True
                           Try
                               ' Only a Win32Exception is swallowed, the one from starting the
                               ' missing spreadsheet program after the export. Any other failure
                               ' still reaches fallo.
                               llamar(forma, "btnAceptar_Click", Nothing, EventArgs.Empty)
                           Catch ex As ComponentModel.Win32Exception
                           End Try
                       End Using
                   End Sub)
            Assert.Empty(documentos)
            ' The export is searched as plain text for the report file name, headings and both
            ' titles.
            Dim texto As String = IO.File.ReadAllText(archivo)
            For Each t In {"REGISTRO.rpt", "Libro de Registro", "Título y Autor", "ZZRP TITULO UNO", "ZZRP TITULO DOS"}
                Assert.Contains(t, texto)
            Next
        Finally
            ' Runs even when an assertion above fails.
            IO.File.Delete(archivo)
        End Try
    End Sub

    ' J36: the register can start from a number above 100.
    <Fact>
    Public Sub J36_LibroDeRegistroDesdeUnNumeroAlto()
        muestra(Sub()
                    Using forma As New FendeTec.FormaLibrodeREgistro()
                        rango(forma)
                        ' Set after rango, so any value the form's Load handler puts in the
                        ' control does not replace it. With 980002 to 980002, only TITULO DOS is
                        ' in range.
                        CType(miembro(forma, "rdesde"), NumericUpDown).Value = 980002
                        llamar(forma, "btnAceptar_Click", Nothing, EventArgs.Empty)
                    End Using
                End Sub, "Libro de Registro", "ZZRP TITULO DOS")
        Assert.DoesNotContain("ZZRP TITULO UNO", documentos(0).ToString())
    End Sub

    ''' <summary>
    ''' The Load handler runs first, and the lower bound is whatever it leaves. NumericUpDown.Value
    ''' throws if 980002 is above the control's Maximum, so the form must allow it.
    ''' </summary>
    Private Sub rango(forma As FendeTec.FormaLibrodeREgistro)
        llamar(forma, "FormaLibrodeREgistro_Load", Nothing, EventArgs.Empty)
        CType(miembro(forma, "rhasta"), NumericUpDown).Value = 980002
    End Sub

    ' J37, J38: the catalogue listing between two authors, the default field, named in the header.
    ' It first checks that LAUTOR.RPT is in the reports folder (the one the parameters name).
    <Fact>
    Public Sub J38_CatalogoPorAutor()
        ' The Reportes folder under the test's own base directory, where LAUTOR.RPT must be found.
        Dim carpeta As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Reportes")
        Dim antes As String
        Using dc As New datos.syverexEntities
            ' The first row's folder is kept for the Finally. The UPDATE has no WHERE, so it sets,
            ' and later restores, every parametros row.
            antes = dc.parametros.First().rutaReportes
            ' @p0 takes the value passed after the SQL, so the path needs no quoting.
            dc.Database.ExecuteSqlCommand("UPDATE parametros SET rutaReportes = @p0", carpeta)
        End Using
        Try
            muestra(Sub()
                        Using forma As New FendeTec.FormaCatalogo()
                            llamar(forma, "FormaCatalogo_Load", Nothing, EventArgs.Empty)
                            ' 'ZZRP AUTOR' sorts after 'ZZRP' and starts with 'ZZRQ'? No, it sorts
                            ' before 'ZZRQ', so both documents of that author fall in the range.
                            CType(miembro(forma, "txtDesde"), TextBox).Text = "ZZRP"
                            CType(miembro(forma, "txtHasta"), TextBox).Text = "ZZRQ"
                            llamar(forma, "btnBuscar_Click", Nothing, EventArgs.Empty)
                        End Using
                    End Sub, "LAUTOR.RPT", "Autor/Director/Artista/Compositor", "Autor de ZZRP a ZZRQ", "ZZRP TITULO UNO", "ZZRP TITULO DOS")
        Finally
            ' Restores the saved folder even when the listing fails.
            Using dc As New datos.syverexEntities
                dc.Database.ExecuteSqlCommand("UPDATE parametros SET rutaReportes = @p0", antes)
            End Using
        End Try
    End Sub

    ' J39: Listados › Prestamos a un Socio: the member found by number, then what they must return.
    <Fact>
    Public Sub J39_PrestamosAUnSocio()
        muestra(Sub()
                    Using forma As New FendeTec.FormaBuscarSocios()
                        forma.tipodePantalla = 7
                        ' The member is looked up by number first. seleccionarSocio then acts on
                        ' the member found and opens the loan listing.
                        llamar(forma, "cargarDatos", "980001")
                        llamar(forma, "seleccionarSocio")
                    End Using
                End Sub, "LSOCIO.rpt", "Devolver", "ZZRP TITULO UNO")
    End Sub

    ' J49: the members whose birthday falls in the month picked.
    <Fact>
    Public Sub J49_CumpleanerosDelMes()
        muestra(Sub()
                    Using forma As New FendeTec.FormaCumpleanerosMes()
                        ' The form is shown before its list is used. It is neither a FormaReporte
                        ' nor a message box, so responder leaves it alone.
                        forma.Show()
                        Dim meses As ListView = miembro(forma, "ListView1")
                        ' Picks the item whose second column is "2", the month of the member's
                        ' birth date 2010-02-14. First throws if the list has no such item.
                        meses.Items.Cast(Of ListViewItem)().First(Function(i) i.SubItems(1).Text = "2").Selected = True
                        ' The handler is called directly so the form reacts to the selection
                        ' before Aceptar, whether or not setting Selected raised the event.
                        llamar(forma, "ListView1_SelectedIndexChanged", Nothing, EventArgs.Empty)
                        llamar(forma, "btnAceptar_Click", Nothing, EventArgs.Empty)
                    End Using
                End Sub, "Cumpleañeros del mes de Febrero", "Años que cumple", "ZZRP APELLIDO")
    End Sub

    ' J72, J79, J85, J93, J99, J106, J123: the Imprimir button of each table's maintenance form.
    <Fact>
    Public Sub J72_ReferenciasImprimir()
        ' Each maintenance form is created by a factory, so that imprimirMaestro can build it on
        ' the STA thread.
        imprimirMaestro(Function() New FendeTec.FormaMaestroReferencias(), "REFERENCIAS", "ZZRP REFERENCIA")
    End Sub

    <Fact>
    Public Sub J79_CursosImprimir()
        imprimirMaestro(Function() New FendeTec.FormaMaestroCursos(), "GRUPO", "ZZRP CURSO")
    End Sub

    <Fact>
    Public Sub J85_GenerosImprimir()
        ' Type 1 matches the TIPO = 1 of the inserted GENECINE row, so the genre appears in this
        ' list.
        imprimirMaestro(Function() New FendeTec.FormaGeneros(1, "Generos Cinematográficos"), "Generos Cinematográficos", "ZZRP GENERO")
    End Sub

    <Fact>
    Public Sub J93_FormatosImprimir()
        imprimirMaestro(Function() New FendeTec.FormaFormatos(), "FORMATOS", "ZZRP FORMATO")
    End Sub

    <Fact>
    Public Sub J99_IdiomasImprimir()
        imprimirMaestro(Function() New FendeTec.FormaIdiomas(), "IDIOMAS", "ZZRP IDIOMA")
    End Sub

    <Fact>
    Public Sub J106_PersonasAdecuadasImprimir()
        imprimirMaestro(Function() New FendeTec.FormaPersonasAdecuadas(), "Personas adecuadas", "ZZRP CALIFICACION")
    End Sub

    <Fact>
    Public Sub J123_CDUImprimir()
        imprimirMaestro(Function() New FendeTec.FormaCDU(), "Listado por Materia", "ZZRP MATERIA")
    End Sub

    ''' <summary>
    ''' crear runs inside the body of muestra, so the form is created on the thread that shows the
    ''' report. Windows Forms controls belong to the thread that made them.
    ''' </summary>
    Private Sub imprimirMaestro(crear As Func(Of System.Windows.Forms.Form), ParamArray textos As String())
        muestra(Sub()
                    Using forma As System.Windows.Forms.Form = crear()
                        llamar(forma, "Imprimir_Click", Nothing, EventArgs.Empty)
                    End Using
                End Sub, textos)
    End Sub

    ' J127: ordered by ISBN, the marked documents follow their ISBN, not their publisher.
    <Fact>
    Public Sub J127_MarcadosPorIsbn()
        ' Publisher order puts UNO first (A before B) and ISBN order puts DOS first ('1' before
        ' '2'), so the order of the titles tells which key sorted them. 980002 is marked as well,
        ' so both appear.
        ejecutar("UPDATE LIBROS SET EDIT = 'ZZRP A', ISBN = '2' WHERE NULI = 980001",
                 "UPDATE LIBROS SET EDIT = 'ZZRP B', ISBN = '1', FICH = 1 WHERE NULI = 980002")
        ' muestra has already checked that both titles are present, so neither IndexOf below can
        ' be -1.
        muestra(Sub()
                    Using forma As New FendeTec.FormaMarcarDesmarcar()
                        llamar(forma, "FormaMarcarDesmarcar_Load", Nothing, EventArgs.Empty)
                        Dim orden = CType(miembro(forma, "cmbOrden"), ComboBox)
                        orden.SelectedIndex = orden.FindStringExact("ISBN")
                        llamar(forma, "btnVer_Click", Nothing, EventArgs.Empty)
                    End Using
                End Sub, "ZZRP TITULO DOS", "ZZRP TITULO UNO")
        Dim texto As String = documentos(0).ToString()
        ' The comparison passes only if TITULO DOS, with ISBN '1', comes before TITULO UNO.
        Assert.True(texto.IndexOf("ZZRP TITULO DOS") < texto.IndexOf("ZZRP TITULO UNO"))
    End Sub

    ' J127: the marked documents from Marcar/Desmarcar, in the order chosen.
    <Fact>
    Public Sub J127_MarcarDesmarcarVisualizar()
        ' The order stays as the Load handler leaves it.
        muestra(Sub()
                    Using forma As New FendeTec.FormaMarcarDesmarcar()
                        llamar(forma, "FormaMarcarDesmarcar_Load", Nothing, EventArgs.Empty)
                        llamar(forma, "btnVer_Click", Nothing, EventArgs.Empty)
                    End Using
                End Sub, "Marcados para Imprimir", "Ti.", "ZZRP TITULO UNO")
    End Sub

    ' J137: the author cards of the marked documents.
    <Fact>
    Public Sub J137_InformacionVisualizar()
        ' No Load handler is called here; Ver alone builds the cards of the marked document
        ' 980001.
        muestra(Sub()
                    Using forma As New FendeTec.FormaInformacion()
                        llamar(forma, "btnVer_Click", Nothing, EventArgs.Empty)
                    End Using
                End Sub, "Ficha de Libro", "ZZRP TITULO UNO")
    End Sub

    ' J132: the member cards of a number range, in the card layout saved in the settings.
    <Fact>
    Public Sub J132_CarnetsVisualizar()
        ' The card layout setting is cnt1.rpt only for the body, and that name must show in the
        ' report text.
        conCarnet(Sub() muestra(Sub()
                                    Using forma As New FendeTec.FormaImprimirCarnets()
                                        carnets(forma)
                                        llamar(forma, "btnVer_Click", Nothing, EventArgs.Empty)
                                    End Using
                                End Sub, "cnt1.rpt", "ZZRP APELLIDO", "ZZRP NOMBRE"))
    End Sub

    ' J131: Aceptar prints the cards on the printer the button names (the default one, cups-pdf,
    ' which writes the pages to a PDF file in ~/PDF).
    <Fact>
    Public Sub J131_CarnetsAceptarImprime()
        ' Snapshot of the existing PDFs, so impreso only accepts files written after it.
        Dim antes = pdfs()
        conCarnet(Sub() enHilo(Sub()
                                   Using forma As New FendeTec.FormaImprimirCarnets()
                                       carnets(forma)
                                       ' A new PrinterSettings carries the default printer's name,
                                       ' which goes into the button text the handler reads.
                                       CType(miembro(forma, "btnImprimir"), Button).Text = New Drawing.Printing.PrinterSettings().PrinterName
                                       llamar(forma, "btnAceptar_Click", Nothing, EventArgs.Empty)
                                   End Using
                               End Sub))
        ' No message box may have appeared during printing.
        Assert.Empty(mensajes)
        ' Waits for the printed card and removes it, so the PDF folder does not grow between runs.
        IO.File.Delete(impreso(antes, "ZZRP APELLIDO"))
    End Sub

    ' J128: on a fresh install no printer was chosen (the setting is empty); Imprimir Fichas prints
    ' the marked documents' cards on the default printer.
    <Fact>
    Public Sub J128_FichasSinImpresoraElegidaImprimeEnLaPredeterminada()
        Dim antes = pdfs()
        ' The printer setting is changed only for the body and restored after it, even if the body
        ' throws.
        conAjuste("defaultPrinter", "", Sub() enHilo(Sub()
                                                        Using forma As New FendeTec.FormaImprimirFichas()
                                                            llamar(forma, "FormaImprimirFichas_Load", Nothing, EventArgs.Empty)
                                                            llamar(forma, "btnAceptar_Click", Nothing, EventArgs.Empty)
                                                        End Using
                                                    End Sub))
        Assert.Empty(mensajes)
        IO.File.Delete(impreso(antes, "ZZRP TITULO UNO"))
    End Sub

    ' The print button of the viewer prints the report shown on the default printer.
    <Fact>
    Public Sub ElVisorImprimeElReporteMostrado()
        ' Snapshot taken before the report opens, since the viewer prints while responder holds
        ' it.
        Dim antes = pdfs()
        ' Only this test's instance has the flag set, because each test gets a new instance.
        imprimirEnVisor = True
        muestra(Sub() menu("ReservasToolStripMenuItem_Click"), "Información sobre Reservas")
        IO.File.Delete(impreso(antes, "ZZRP TITULO DOS"))
    End Sub

    ''' <summary>
    ''' The folder where the default printer here writes its PDF files.
    ''' </summary>
    Private Shared ReadOnly carpetaPdf As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")

    ''' <summary>
    ''' The folder is created if it is missing, so GetFiles does not throw on a first run.
    ''' </summary>
    Private Shared Function pdfs() As HashSet(Of String)
        IO.Directory.CreateDirectory(carpetaPdf)
        Return New HashSet(Of String)(IO.Directory.GetFiles(carpetaPdf, "*.pdf"))
    End Function

    ' The new PDF that holds the text: other print jobs may land in the same folder.
    Private Shared Function impreso(antes As HashSet(Of String), texto As String) As String
        ' Polls 120 times at 500 ms each, up to 60 seconds. A file still being written may not
        ' hold the text yet and is read again on the next round.
        Dim archivo As String = Nothing
        For i As Integer = 1 To 120
            Thread.Sleep(500)
            archivo = IO.Directory.GetFiles(carpetaPdf, "*.pdf").Where(Function(f) Not antes.Contains(f)).FirstOrDefault(Function(f) textoPdf(f).Contains(texto))
            If archivo IsNot Nothing Then Exit For
        Next
        ' Fails the test if no new PDF held the text within the 60 seconds.
        Assert.NotNull(archivo)
        Return archivo
    End Function

    Private Shared Function textoPdf(archivo As String) As String
        ' With "-" as output, pdftotext writes the text to standard output. The path is quoted so
        ' spaces in it survive.
        Dim pdftotext As New Process With {.StartInfo = New ProcessStartInfo("pdftotext", """" & archivo & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}}
        pdftotext.Start()
        ' Standard output is read to the end before WaitForExit, so a full pipe cannot leave both
        ' processes waiting.
        Dim texto As String = pdftotext.StandardOutput.ReadToEnd()
        pdftotext.WaitForExit()
        Return texto
    End Function

    ''' <summary>
    ''' The Load handler runs before the range fields are filled, so any value it puts there is
    ''' replaced. SinFilasHayMensajeYNingunReporte then overwrites the range with 980009.
    ''' </summary>
    Private Sub carnets(forma As FendeTec.FormaImprimirCarnets)
        llamar(forma, "FormaImprimirCarnets_Load", Nothing, EventArgs.Empty)
        CType(miembro(forma, "txtNUSODesde"), TextBox).Text = "980001"
        CType(miembro(forma, "txtNUSOHasta"), TextBox).Text = "980001"
    End Sub

    Private Sub conCarnet(cuerpo As Action)
        conAjuste("carnet", "cnt1.rpt", cuerpo)
    End Sub

    Private Sub conAjuste(nombre As String, valor As String, cuerpo As Action)
        ' My.Settings is not public, so its Default instance is reached by reflection on the
        ' program's assembly. The string indexer gets and sets a setting by name.
        Dim ajustes As Configuration.ApplicationSettingsBase = GetType(FendeTec.FormaLibros).Assembly.GetType("FendeTec.My.MySettings").GetProperty("Default").GetValue(Nothing)
        ' The value is changed only in memory, since nothing here calls Save. The Finally puts the
        ' old value back.
        Dim antes As String = ajustes(nombre)
        ajustes(nombre) = valor
        Try
            cuerpo()
        Finally
            ajustes(nombre) = antes
        End Try
    End Sub

    ' With no rows these jobs say so and open no report: a member with nothing to return (J23), a
    ' range with no members (J132).
    <Fact>
    Public Sub SinFilasHayMensajeYNingunReporte()
        ' Both jobs run on one thread, in order, so mensajes holds the J23 message and then the
        ' J132 one. There is no member 980009.
        enHilo(Sub()
                   Using forma As New FendeTec.FormaCondicionSocio()
                       forma.NUSO = 980009
                       llamar(forma, "btnSalir_Click", Nothing, EventArgs.Empty)
                   End Using
                   Using forma As New FendeTec.FormaImprimirCarnets()
                       carnets(forma)
                       CType(miembro(forma, "txtNUSODesde"), TextBox).Text = "980009"
                       CType(miembro(forma, "txtNUSOHasta"), TextBox).Text = "980009"
                       llamar(forma, "btnVer_Click", Nothing, EventArgs.Empty)
                   End Using
               End Sub)
        ' Neither job may open a viewer.
        Assert.Empty(documentos)
        ' Two identical texts, one per job.
        Assert.Equal({"No existen datos para generar reporte", "No existen datos para generar reporte"}, mensajes.ToArray())
    End Sub

    ' J142, J143, J144: the yearly statistics by document and by member, and the monthly one, over
    ' the two loans of January 1998 (a book each, lent to an adult man).
    <Fact>
    Public Sub J142_EstadisticaAnualDocumentos()
        ' Three checks: the report file name, the year heading and the subject column heading. The
        ' regex then checks the January row.
        Dim doc = estadistica("estadisticaanual", "btnAceptar_Click")
        comprobar(doc, "E_ANUAL2.rpt", "Estadistica del año: 1998", "Literatura")
        ' Multiline lets ^ match at each line. The row must start with month 1, then Enero, then
        ' 2, the two January loans.
        Assert.Matches(New Regex("^1 +Enero +2 ", RegexOptions.Multiline), doc.ToString())
    End Sub

    <Fact>
    Public Sub J143_EstadisticaAnualSocios()
        Dim doc = estadistica("estadisticaanual", "btnSocios_Click")
        comprobar(doc, "E_MENSO.rpt", "Estadistica del año: 1998", "Adultos", "Hombre")
        ' In the member layout, January shows 2, then four zeros, then 2. The sample member is an
        ' adult man.
        Assert.Matches(New Regex("^1 +Enero +2 +0 +0 +0 +0 +2 ", RegexOptions.Multiline), doc.ToString())
    End Sub

    <Fact>
    Public Sub J144_EstadisticaMensual()
        Dim doc = estadistica("estadisticamensual", "btnAceptar_Click")
        comprobar(doc, "E_MENLI.rpt", "Estadistica del año: 1998", "Dia")
        ' Days 5 and 13 each show one loan: the lending dates of the returned and the current
        ' loan.
        Assert.Matches(New Regex("^5 +5 +1 ", RegexOptions.Multiline), doc.ToString())
        Assert.Matches(New Regex("^13 +13 +1 ", RegexOptions.Multiline), doc.ToString())
    End Sub

    ''' <summary>
    ''' reporteSolicitado is set before the Load handler is called. The year is set after it, so
    ''' Load does not replace 1998.
    ''' </summary>
    Private Function estadistica(reporte As String, boton As String) As ReportDocument
        enHilo(Sub()
                   Using forma As New FendeTec.FormaSeleccionarFechas()
                       forma.reporteSolicitado = reporte
                       llamar(forma, "FormaSeleccionarFechas_Load", Nothing, EventArgs.Empty)
                       CType(miembro(forma, "nudAño"), NumericUpDown).Value = 1998
                       llamar(forma, boton, Nothing, EventArgs.Empty)
                   End Using
               End Sub)
        ' When no report opened, the failure text carries the captured messages, which usually say
        ' why.
        Assert.True(documentos.Count = 1, "no se abrió el reporte; mensajes: " & String.Join(" / ", mensajes))
        Return documentos(0)
    End Function

    ' Runs a handler of the main window.
    Private Sub menu(manejador As String)
        ' A new main window for each call, disposed once the handler returns.
        Using forma As New FendeTec.FormaMenuPrincipal()
            llamar(forma, manejador, Nothing, EventArgs.Empty)
        End Using
    End Sub

    ''' <summary>
    ''' Reads the centre's name from the parameters, as the record card heading does.
    ''' </summary>
    Private Shared Function centro() As String
        Return (New dataAccessHandler.DALPARAMETROS).listarP().centrousuario
    End Function

    ' The body opens exactly one FormaReporte, whose document holds every text given.
    Private Sub muestra(cuerpo As Action, ParamArray textos As String())
        ' The body runs on its own STA thread. When the thread returns, documentos holds whatever
        ' the viewers received.
        enHilo(cuerpo)
        Assert.True(documentos.Count = 1, "no se abrió el reporte; mensajes: " & String.Join(" / ", mensajes))
        comprobar(documentos(0), textos)
    End Sub

    ''' <summary>
    ''' Each text must appear in the document's ToString() text. The first one missing fails the
    ''' test.
    ''' </summary>
    Private Shared Sub comprobar(doc As ReportDocument, ParamArray textos As String())
        Dim texto As String = doc.ToString()
        For Each t In textos
            Assert.Contains(t, texto)
        Next
    End Sub

    Private Shared Function miembro(forma As Object, nombre As String) As Object
        ' Visual Basic compiles WithEvents controls as properties, hence GetProperty. A name that
        ' does not exist gives Nothing, and the call on it throws.
        Return forma.GetType().GetProperty(nombre, privado).GetValue(forma)
    End Function

    ' Runs the body on an STA thread of its own. Each FormaReporte that opens gives its document to
    ' documentos and is closed; message boxes are answered and their texts kept in mensajes.
    Private Sub enHilo(cuerpo As Action)
        ' An exception on the worker thread would not reach xUnit. It is kept here and thrown
        ' again once the thread ends.
        Dim fallo As Exception = Nothing
        Dim hilo As New Thread(Sub()
                                   ' A Windows Forms Timer ticks on the thread that created it,
                                   ' and only while a message loop runs. The modal viewers and
                                   ' message boxes run such a loop, so responder fires while the
                                   ' handler is blocked in them.
                                   Dim vigia As New System.Windows.Forms.Timer With {.Interval = 200}
                                   AddHandler vigia.Tick, AddressOf responder
                                   vigia.Start()
                                   Try
                                       cuerpo()
                                   Catch ex As Exception
                                       fallo = ex
                                   End Try
                                   ' The timer stops only after the body returns, so every modal
                                   ' form the body opens gets answered.
                                   vigia.Dispose()
                               End Sub)
        ' Windows Forms and the report viewer need a single-threaded apartment.
        hilo.SetApartmentState(ApartmentState.STA)
        hilo.Start()
        ' Waits at most 120 seconds. On timeout the test fails, but the thread keeps running.
        Assert.True(hilo.Join(120000), "la prueba quedó esperando")
        ' Wrapping with ToString keeps the worker's original stack trace in the message.
        If fallo IsNot Nothing Then Throw New Exception(fallo.ToString())
    End Sub

    Private Sub responder(sender As Object, e As EventArgs)
        ' A snapshot of the open forms, because closing them changes Application.OpenForms during
        ' the loop.
        For Each f As System.Windows.Forms.Form In Application.OpenForms.Cast(Of System.Windows.Forms.Form)().ToArray()
            ' A form already answered may still be open on the next tick. Skipping it keeps its
            ' document or text from being recorded twice.
            If f.DialogResult <> DialogResult.None Then Continue For
            If TypeOf f Is FendeTec.FormaReporte Then
                ' Single requires the viewer to be a direct child of the form, and the only one.
                Dim visor = f.Controls.OfType(Of CrystalReportViewer)().Single()
                documentos.Add(CType(visor.ReportSource, ReportDocument))
                ' The first item of the viewer's first ToolStrip is pressed only when the flag is
                ' set. If there is no ToolStrip, nothing is pressed.
                If imprimirEnVisor Then visor.Controls.OfType(Of ToolStrip)().FirstOrDefault()?.Items(0).PerformClick()
                ' Setting DialogResult on a modal form closes it, so ShowDialog returns inside the
                ' handler under test.
                f.DialogResult = DialogResult.Cancel
            ElseIf f.GetType().Name = "MessageBoxForm" Then
                mensajes.Add(CStr(f.GetType().GetField("msgbox_text", privado).GetValue(f)))
                ' OK answers the box, and the job goes on as if the user had pressed it.
                f.DialogResult = DialogResult.OK
            End If
        Next
    End Sub

End Class
