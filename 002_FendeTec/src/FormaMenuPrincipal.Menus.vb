Imports System
Imports System.Data
Imports System.Data.Common
Imports datos
Imports System.Data.SqlClient
Imports Servicios
Imports Servicios.dataAccessHandler
Imports System.Windows


Partial Public Class FormaMenuPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Follows the pattern shared by the report handlers here. It fetches rows through a DAL and
    ''' stops with a message when there are none. Otherwise it binds a DataTable to a Crystal report
    ''' file from directorioReportes, sets the captions and shows the report in FormaReporte.
    ''' </summary>
    Private Sub PréstamosPorAulaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PréstamosPorAulaToolStripMenuItem.Click
        Dim lista As List(Of vprestamosalumnos)
        ' FileName is set first and then passed to Load, so each handler names its report file in
        ' one place.
        Dim reporte As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        reporte.FileName = rutinasComunes.directorioReportes & "Preaula.rpt"
        Dim dtp As New DataTable
        Dim dalv As New dataAccessHandler.DALVPRESTAMOSALUMNOS
        ' ToList materialises the whole result before the count check, so the query runs only
        ' once.
        lista = dalv.listarporAula.ToList()

        ' With no rows a message is shown and the viewer does not open, as in the reservations
        ' and marked-books reports.
        If lista.Count <> 0 Then
            ' ConvertToDataTable builds the table from the list's element type. The generic
            ' argument is inferred here, while the reservations report writes it out as VRESERVAS.
            dtp = ConvertToDataTable(lista)
            reporte.Load(reporte.FileName)
            reporte.SetDataSource(dtp)
            ' Formula fields take Crystal formula text, so each caption carries an extra pair of
            ' quotes to make it a string literal. """Curso""" becomes "Curso" in the formula and
            ' prints Curso.
            reporte.DataDefinition.FormulaFields("xcol2").Text = """Curso"""
            reporte.DataDefinition.FormulaFields("xcol7").Text = """No. Socio"""
            reporte.DataDefinition.FormulaFields("xcol3").Text = """Socio"""
            reporte.DataDefinition.FormulaFields("xcol1").Text = """No. Reg"""
            reporte.DataDefinition.FormulaFields("xcol5").Text = """Titulo"""
            reporte.DataDefinition.FormulaFields("xcol4").Text = """Devolver"""
            reporte.DataDefinition.FormulaFields("xcol6").Text = """Prestamos por Aula"""
            ' The centro value is wrapped the same way. For centro = Biblioteca the formula text
            ' is "Biblioteca".
            reporte.DataDefinition.FormulaFields("centro").Text = """" & centro & """"
        Else
            MessageBox.Show("No hay datos para generar reporte", "Mensaje", MessageBoxButtons.OK)
            Exit Sub
        End If

        ' Reached only when the list had rows, because the empty branch exits first. FormaReporte
        ' receives the already loaded document.
        Dim forma As New FormaReporte(reporte)
        forma.ShowDialog()
    End Sub

    ''' <summary>
    ''' FormaPrestamosPorFecha gathers its own dates; nothing is passed in.
    ''' </summary>
    Private Sub PréstamosPorFechaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PréstamosPorFechaToolStripMenuItem.Click
        Dim forma As New FormaPrestamosPorFecha
        forma.StartPosition = FormStartPosition.CenterParent
        forma.ShowDialog()
    End Sub

    Private Sub LibroDeRegistroToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LibroDeRegistroToolStripMenuItem.Click
        Dim forma As New FormaLibrodeREgistro
        forma.ShowDialog()
    End Sub

    Private Sub ReservasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReservasToolStripMenuItem.Click
        Dim lista As List(Of VRESERVAS)
        Dim reporte As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        reporte.FileName = rutinasComunes.directorioReportes & "RESERVAS.rpt"
        Dim dtp As New DataTable
        Dim dalv As New dataAccessHandler.DALVReservas
        ' DALVReservas.listar supplies every reservation row, and no filter is applied here.
        lista = dalv.listar.ToList()

        ' An empty list ends here with a message, so the viewer opens only for a loaded report.
        If lista.Count <> 0 Then
            dtp = ConvertToDataTable(Of VRESERVAS)(lista)

            reporte.Load(reporte.FileName)
            reporte.SetDataSource(dtp)
            ' The caption slots do not match the classroom report's layout: xcol1 is the member
            ' number and xcol3 the record number. Any new caption must use a field name that
            ' RESERVAS.rpt defines.
            reporte.DataDefinition.FormulaFields("xcol1").Text = """No. Soc"""
            reporte.DataDefinition.FormulaFields("xcol2").Text = """Socio"""
            reporte.DataDefinition.FormulaFields("xcol3").Text = """No. Reg"""
            reporte.DataDefinition.FormulaFields("xcol5").Text = """Título"""
            reporte.DataDefinition.FormulaFields("xcol4").Text = """Fecha"""
            reporte.DataDefinition.FormulaFields("xcol6").Text = """Información sobre Reservas"""
            reporte.DataDefinition.FormulaFields("centro").Text = """" & centro & """"
        Else
            MessageBox.Show("No hay datos para generar reporte", "Mensaje", MessageBoxButtons.OK)
            Exit Sub

        End If
        Dim forma As New FormaReporte(reporte)
        forma.ShowDialog()
    End Sub

    Private Sub DesiderataToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DesiderataToolStripMenuItem.Click
        Dim lista As List(Of VLibros)
        Dim reporte As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        reporte.FileName = rutinasComunes.directorioReportes & "DESIDERA.rpt"
        Dim dtp As New DataTable
        Dim dalv As New dataAccessHandler.DALVlIBROS
        ' listar loads every VLibros row, and Where keeps only those whose DESI flag is True. The
        ' filtering therefore happens in memory after the full list is fetched.
        lista = dalv.listar.Where(Function(l) l.DESI).ToList()

        If lista.Count <> 0 Then
            dtp = ConvertToDataTable(lista)
            reporte.Load(reporte.FileName)
            reporte.SetDataSource(dtp)
            ' No xcol3 caption is set for this report; only the fields named here get text.
            reporte.DataDefinition.FormulaFields("xcol1").Text = """No. Reg"""
            reporte.DataDefinition.FormulaFields("xcol2").Text = """Titulo y Autor"""
            reporte.DataDefinition.FormulaFields("xcol5").Text = """Editorial"""
            reporte.DataDefinition.FormulaFields("xcol4").Text = """Fecha"""
            reporte.DataDefinition.FormulaFields("xcol6").Text = """Documentos Solicitados"""
            reporte.DataDefinition.FormulaFields("centro").Text = """" & centro & """"
        Else
            MessageBox.Show("No hay datos para generar reporte", "Mensaje", MessageBoxButtons.OK)
            Exit Sub
        End If
        Dim forma As New FormaReporte(reporte)
        forma.ShowDialog()
    End Sub

    ''' <summary>
    ''' The CDU and Materia entries print the same CDUCASC.rpt. They differ only in the ordenamiento
    ''' value passed down to listaCDU.
    ''' </summary>
    Private Sub CDUToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CDUToolStripMenuItem.Click
        imprimirCDU(rutinasComunes.ordenamiento.Registro)
    End Sub

    Private Sub MateriaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MateriaToolStripMenuItem.Click
        imprimirCDU(rutinasComunes.ordenamiento.Materia)
    End Sub

    Private Sub imprimirCDU(ByVal orden As rutinasComunes.ordenamiento)
        ' Any exception from the query, the report load or the viewer is shown in a message box
        ' instead of leaving the menu handler.
        Try

            ' Qualified as datos.CDU because inside this form the bare name CDU binds to the
            ' nested FormaMenuPrincipal.CDU class declared below, which has a different shape.
            Dim lista As List(Of datos.CDU)
            Dim reporte As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            reporte.FileName = rutinasComunes.directorioReportes & "CDUCASC.rpt"
            Dim dtp As New DataTable
            Dim dalc As New dataAccessHandler.DALCDU
            ' orden sets the row order from listaCDU: Registro for the CDU entry and Materia for
            ' the subject entry.
            lista = dalc.listaCDU(orden).ToList()

            If lista.Count <> 0 Then
                dtp = ConvertToDataTable(lista)
                reporte.Load(reporte.FileName)
                ' This report is bound to the list of datos.CDU objects rather than to a
                ' DataTable.
                reporte.SetDataSource(lista)
                reporte.DataDefinition.FormulaFields("xcol2").Text = """CDU"""
                reporte.DataDefinition.FormulaFields("xcol3").Text = """Materia"""
                ' The title goes into a cabecera field instead of xcol6, matching the names
                ' CDUCASC.rpt defines.
                reporte.DataDefinition.FormulaFields("cabecera").Text = """Relacion por CDU"""
                reporte.DataDefinition.FormulaFields("centro").Text = """" & centro & """"
            Else
                MessageBox.Show("No hay datos para generar reporte", "Mensaje", MessageBoxButtons.OK)
                Exit Sub
            End If

            Dim forma As New FormaReporte(reporte)
            forma.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        End Try
    End Sub

    ''' <summary>
    ''' Loads CRPrueba.rpt bound to the CDU list in the given order, with no captions and no centre
    ''' name. It has no Try block, so any exception propagates to the caller.
    ''' </summary>
    Private Sub imprimirCDUPrueba(ByVal orden As rutinasComunes.ordenamiento)
        Dim lista As List(Of datos.CDU)
        Dim reporte As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        reporte.FileName = rutinasComunes.directorioReportes & "CRPrueba.rpt"
        Dim dtp As New DataTable
        Dim dalc As New dataAccessHandler.DALCDU
        lista = dalc.listaCDU(orden).ToList()

        If lista.Count <> 0 Then
            reporte.Load(reporte.FileName)
            reporte.SetDataSource(lista)
        End If

        Dim forma As New FormaReporte(reporte)
        forma.ShowDialog()
    End Sub

    Private Sub ParámetrosDeGBWinToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ParámetrosDeGBWinToolStripMenuItem.Click
        ' The parameters screen opens only after the password dialog returns OK.
        If FormaClaveParametros.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim forma As New FormaParametros()

            forma.ShowDialog()
        End If

    End Sub

    Private Sub DevolverPréstamosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DevolverPréstamosToolStripMenuItem.Click
        Try
            ' par becomes 1 only when the password dialog is shown and confirmed with OK.
            Dim par As Integer = 0
            ' FormaClaveParametros is used through the Visual Basic default instance, so every
            ' password gate in this menu shows the same dialog object.
            If rutinasComunes.claverenovacion = "S" Then
                If FormaClaveParametros.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    par = 1
                End If

            End If
            ' The form opens only if the password dialog returned OK or the flag is exactly "N".
            ' With "S" and a cancelled dialog, or with any other flag value, nothing is shown.
            If par = 1 Or rutinasComunes.claverenovacion = "N" Then
                Dim forma As New FormaDevolverPrestamo

                forma.StartPosition = FormStartPosition.CenterParent
                ' FormaDevolverPrestamo serves both returns ("D") and renewals ("R").
                ' tipoOperacion is the only thing that tells the two menu entries apart.
                forma.tipoOperacion = "D"
                forma.titulo = "Devolver Documento"
                forma.ShowDialog()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        End Try

    End Sub

    ''' <summary>
    ''' Also reached from btnRenovarPrestamo on the button panel, through the handler attached in
    ''' Load.
    ''' </summary>
    Private Sub RenovarPréstamosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RenovarPréstamosToolStripMenuItem.Click
        Try
            Dim par As Integer = 0
            If rutinasComunes.claverenovacion = "S" Then
                If FormaClaveParametros.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    par = 1
                End If

            End If
            ' Same gate as returning a loan, driven by claverenovacion. Only tipoOperacion and the
            ' title differ from the return path.
            If par = 1 Or rutinasComunes.claverenovacion = "N" Then
                Dim forma As New FormaDevolverPrestamo
                forma.StartPosition = FormStartPosition.CenterParent
                forma.tipoOperacion = "R"
                forma.titulo = "Renovar Pestamo"


                forma.ShowDialog()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        End Try

    End Sub

    Private Sub ProcesoRápidoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProcesoRápidoToolStripMenuItem.Click
        Try
            Dim par As Integer = 0
            ' Quick processing is gated by claveprestamo, not by claverenovacion, so the two
            ' settings can differ.
            If claveprestamo = "S" Then
                If FormaClaveParametros.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    par = 1
                End If

            End If
            If par = 1 Or claveprestamo = "N" Then
                ' FormaRapido opens centred on this form with no other setup.
                Dim forma As New FormaRapido
                forma.StartPosition = FormStartPosition.CenterParent
                forma.ShowDialog()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        End Try

    End Sub

    ''' <summary>
    ''' tipodePantalla is not set, so FormaBuscarLibro opens in its own default mode, whereas the
    ''' document-history entry sets reporte. btnModificarLibros on the panel also lands here.
    ''' </summary>
    Private Sub ModificarCatálogoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ModificarCatálogoToolStripMenuItem.Click
        Dim forma As New FormaBuscarLibro
        forma.StartPosition = FormStartPosition.CenterParent
        forma.ShowDialog()


    End Sub
    Private Sub TreeViewCDU_AfterSelect(sender As Object, e As TreeViewEventArgs)

    End Sub
    ''' <summary>
    ''' Also reached from btnAltaSocios on the button panel.
    ''' </summary>
    Private Sub AltaDeSociosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AltaDeSociosToolStripMenuItem.Click
        Dim forma As New FormaSocios
        forma.ShowDialog()
    End Sub

    Private Sub ModificaciónDatosASociosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ModificaciónDatosASociosToolStripMenuItem.Click
        Dim forma As New FormaBuscarSocios
        ' FormaBuscarSocios serves several menu entries (tipodePantalla modificacion, reporte,
        ' reclamacion and librospendientes in this form). Only that value differs between them.
        forma.tipodePantalla = tipoPantalla.modificacion
        forma.ShowDialog()
    End Sub
    Private Sub AñadirModelosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AñadirModelosToolStripMenuItem.Click
        Try
            Dim daL As New dataAccessHandler.DALMODELOS
            Dim forma As New FormaModelodeCorrespondencia

            forma.tipo = tipoPantalla.nuevoregistro

            ' A new template starts with the numo of the record returned by listarPrimero. Any
            ' failure is reported with the handler name prefixed so its source is visible.
            forma.numo = daL.listarPrimero.numo
            forma.ShowDialog()
        Catch ex As Exception
            MessageBox.Show("AñadirModelosToolStripMenuItem: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Picking which existing template to edit happens inside FormaSeleccionarModelo.
    ''' </summary>
    Private Sub ModificarModelosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ModificarModelosToolStripMenuItem.Click
        Dim forma As New FormaSeleccionarModelo
        forma.ShowDialog()
    End Sub


    ''' <summary>
    ''' Five statistics entries share FormaSeleccionarFechas. The user chooses dates there, and
    ''' reporteSolicitado selects which report is produced.
    ''' </summary>
    Private Sub MásPrestadosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MásPrestadosToolStripMenuItem.Click
        Dim forma As New FormaSeleccionarFechas
        ' The key is passed as a plain string. Any change in spelling, including "pretados", has
        ' to match wherever reporteSolicitado is read.
        forma.reporteSolicitado = "librosmaspretados"
        forma.ShowDialog()
    End Sub

    Private Sub SociosConMásPréstamosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SociosConMásPréstamosToolStripMenuItem.Click
        Dim forma As New FormaSeleccionarFechas
        forma.reporteSolicitado = "sociosmasprestados"
        forma.ShowDialog()
    End Sub

    Private Sub ClaseConMásPréstamosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClaseConMásPréstamosToolStripMenuItem.Click
        Dim forma As New FormaSeleccionarFechas
        forma.reporteSolicitado = "clasemaspretados"
        forma.ShowDialog()
    End Sub

    Private Sub EstadísticaAnualToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EstadísticaAnualToolStripMenuItem.Click
        Dim forma As New FormaSeleccionarFechas
        forma.reporteSolicitado = "estadisticaanual"
        forma.ShowDialog()
    End Sub

    Private Sub EstadísticaMensualToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EstadísticaMensualToolStripMenuItem.Click
        Dim forma As New FormaSeleccionarFechas
        forma.reporteSolicitado = "estadisticamensual"
        forma.ShowDialog()
    End Sub

    ''' <summary>
    ''' FormaBuscarSocios in reporte mode, used to choose the member whose history is printed.
    ''' </summary>
    Private Sub HistóricoDeUnSocioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HistóricoDeUnSocioToolStripMenuItem.Click
        Dim forma As New FormaBuscarSocios
        forma.tipodePantalla = tipoPantalla.reporte
        forma.ShowDialog()


    End Sub

    ''' <summary>
    ''' FormaBuscarLibro takes the same tipoPantalla values as FormaBuscarSocios; reporte here
    ''' selects a document history.
    ''' </summary>
    Private Sub HistóricoDeUnDocumentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HistóricoDeUnDocumentoToolStripMenuItem.Click
        Dim forma As New FormaBuscarLibro
        forma.tipodePantalla = tipoPantalla.reporte
        forma.ShowDialog()
    End Sub

    ''' <summary>
    ''' Letters to one member go through member search in reclamacion mode. The all-members and
    ''' all-courses entries open FormaCorrespondencia directly.
    ''' </summary>
    Private Sub UnSocioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UnSocioToolStripMenuItem.Click
        Dim forma As New FormaBuscarSocios
        forma.tipodePantalla = tipoPantalla.reclamacion
        forma.ShowDialog()
    End Sub

    Private Sub TodosLosSociosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TodosLosSociosToolStripMenuItem.Click
        Dim forma As New FormaCorrespondencia
        ' NUSO is set to 0 for both bulk entries, and the scope comes from tipodeReporte.
        forma.NUSO = 0
        forma.tipodeReporte = "todossocios"
        forma.ShowDialog()

    End Sub

    Private Sub TodosLosCursosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TodosLosCursosToolStripMenuItem.Click
        Dim forma As New FormaCorrespondencia
        forma.NUSO = 0
        forma.tipodeReporte = "todoscursos"
        forma.ShowDialog()
    End Sub

    ''' <summary>
    ''' For a single course, the course is chosen in FormaSeleccionCurso before any letters are
    ''' produced.
    ''' </summary>
    Private Sub UnCursoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UnCursoToolStripMenuItem.Click
        Dim forma As New FormaSeleccionCurso
        forma.ShowDialog()
    End Sub

    Private Sub ListadoDeLaCDUToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListadoDeLaCDUToolStripMenuItem.Click


    End Sub

    ''' <summary>
    ''' FormaAlfabeticaSocios serves two listings. tipoReporte is "alfabetica" here and
    ''' "conPrestamo" in the loan variant below.
    ''' </summary>
    Private Sub AlfabéticoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlfabéticoToolStripMenuItem.Click
        Dim forma As New FormaAlfabeticaSocios
        forma.tipoReporte = "alfabetica"
        forma.ShowDialog()
    End Sub

    ''' <summary>
    ''' The fee renewal entry opens FormaSociosBaja with no setup.
    ''' </summary>
    Private Sub RenovarCuotaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RenovarCuotaToolStripMenuItem.Click
        Dim forma As New FormaSociosBaja
        forma.ShowDialog()
    End Sub


    Private Sub ConPréstamosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConPréstamosToolStripMenuItem.Click
        Dim forma As New FormaAlfabeticaSocios
        forma.tipoReporte = "conPrestamo"
        forma.ShowDialog()
    End Sub

    Private Sub CumpleañosDelMesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CumpleañosDelMesToolStripMenuItem.Click
        Dim forma As New FormaCumpleanerosMes
        forma.ShowDialog()
    End Sub

    Private Sub MarcarYDesmarcarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MarcarYDesmarcarToolStripMenuItem.Click
        Dim forma As New FormaMarcarDesmarcar
        forma.ShowDialog()
    End Sub

    ''' <summary>
    ''' Also reached from btnImprimirFichas on the button panel.
    ''' </summary>
    Private Sub ImprimirFichasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImprimirFichasToolStripMenuItem.Click
        Dim forma As New FormaImprimirFichas
        forma.ShowDialog()
    End Sub

    Private Sub ImprimirTejuelosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImprimirTejuelosToolStripMenuItem.Click
        Dim forma As New FormaImprimirTejuelos
        forma.ShowDialog()
    End Sub

    Private Sub ImprimirCarnetsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImprimirCarnetsToolStripMenuItem.Click
        Dim forma As New FormaImprimirCarnets
        forma.ShowDialog()
    End Sub

    Private Sub ImprimirCódigoDeBarrasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImprimirCódigoDeBarrasToolStripMenuItem.Click
        Dim forma As New FormaImprimirCodigoDeBarras
        forma.ShowDialog()
    End Sub

    Private Sub InformaciónToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InformaciónToolStripMenuItem.Click

        Dim forma As New FormaInformacion
        forma.ShowDialog()

    End Sub

    ''' <summary>
    ''' Builds the marked-books report in reporteLibrosMarcados.
    ''' </summary>
    Private Sub VisualizarMarcadosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VisualizarMarcadosToolStripMenuItem.Click
        reporteLibrosMarcados()
    End Sub

    ''' <summary>
    ''' Fetches the marked books with listar_marcados(1) from DALlIBROS. When none are marked it
    ''' stops with a message; an error from any step is shown in a plain message box.
    ''' </summary>
    Private Sub reporteLibrosMarcados()
        Try
            Dim l_l As List(Of VLibros)


            Dim reporte As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            reporte.FileName = directorioReportes & "FICHADOS.rpt"

            Dim dtc As New DataTable

            Dim dalv As New dataAccessHandler.DALlIBROS

            l_l = dalv.listar_marcados(1).ToList()

            If l_l.Count <> 0 Then
                dtc = ConvertToDataTable(l_l)
                reporte.Load(reporte.FileName)
                reporte.SetDataSource(dtc)
                reporte.DataDefinition.FormulaFields("xcol3").Text = """Autor/Director/Artista/Compositor"""
                reporte.DataDefinition.FormulaFields("xcol1").Text = """No. Registro"""
                reporte.DataDefinition.FormulaFields("xcol2").Text = """CDU"""
                reporte.DataDefinition.FormulaFields("xcol4").Text = """Título"""
                ' This report takes the centre name in a field called wctr, not centro. Each name
                ' used here has to be one that FICHADOS.rpt defines.
                reporte.DataDefinition.FormulaFields("wctr").Text = """" & centro & """"

                ' The header text ends with a space inside the quotes, and that space becomes part
                ' of the printed title.
                reporte.DataDefinition.FormulaFields("cabecera").Text = """Marcados para Imprimir """

            Else
                MessageBox.Show("No existen datos para generar reporte", "Mensaje", MessageBoxButtons.OK)
                Exit Sub
            End If

            Dim forma As New FormaReporte(reporte)
            forma.ShowDialog()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' agregarFuente receives the full path chosen in OpenFileDialog1.
    ''' </summary>
    Private Sub InstalaciónDeFuentesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InstalaciónDeFuentesToolStripMenuItem.Click
        Dim resultado As DialogResult
        resultado = OpenFileDialog1.ShowDialog
        ' A cancelled file dialog installs nothing.
        If resultado = DialogResult.OK Then
            agregarFuente(OpenFileDialog1.FileName)

        End If
    End Sub


    Private Sub PaneldeBotones1_Load(sender As Object, e As EventArgs) Handles PaneldeBotones1.Load

    End Sub

    Private Sub CatálogoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CatálogoToolStripMenuItem.Click
        Dim forma As New FormaCatalogo
        forma.ShowDialog()
    End Sub

    ''' <summary>
    ''' Also the target of btnPrestamosSocios, and it opens member search in librospendientes mode.
    ''' </summary>
    Private Sub PrestamosAUnSocioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrestamosAUnSocioToolStripMenuItem.Click
        Dim forma As New FormaBuscarSocios
        forma.tipodePantalla = tipoPantalla.librospendientes
        forma.ShowDialog()
    End Sub

    Private Sub IncorporacionesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IncorporacionesToolStripMenuItem.Click

        Dim forma As New FormaIncorporaciones
        forma.ShowDialog()

    End Sub

    ''' <summary>
    ''' FormaNuevoUsuario receives only its title before it opens.
    ''' </summary>
    Private Sub NuevoUsuarioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NuevoUsuarioToolStripMenuItem.Click
        Dim forma As New FormaNuevoUsuario
        forma.titulo = "Creación de Usuario"
        forma.ShowDialog()
    End Sub

    ''' <summary>
    ''' User search takes the same tipoPantalla.modificacion value as member search.
    ''' </summary>
    Private Sub ModificarUsuariosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ModificarUsuariosToolStripMenuItem.Click
        Dim forma As New FormaBuscarUsuarios
        forma.tipodePantalla = tipoPantalla.modificacion
        forma.ShowDialog()
    End Sub

    Private Sub BuscarElCatalogoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BuscarElCatalogoToolStripMenuItem.Click
        Dim forma As New FormaBuscarEnCatalogo
        forma.ShowDialog()
    End Sub

    ''' <summary>
    ''' Backup opens with no password check, unlike the parameters, bulk email and repair entries.
    ''' </summary>
    Private Sub respaldarBaseDeDatosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles respaldarBaseDeDatosToolStripMenuItem.Click
        Dim forma As New FormaRespaldarBD
        forma.ShowDialog()
    End Sub

    Private Sub EmailATodosLosSociosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EmailATodosLosSociosToolStripMenuItem.Click
        ' Bulk email sits behind the same parameters password as the settings screen.
        If FormaClaveParametros.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim forma As New FormaEmailMasivo
            forma.ShowDialog()
        End If
    End Sub

    Private Sub InformaciónDeLaBibliotecaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InformaciónDeLaBibliotecaToolStripMenuItem.Click
        Dim forma As New FormaInformacionGeneral
        forma.ShowDialog()
    End Sub

    ''' <summary>
    ''' DALConexionUsuarios is the class Timer1_Tick uses to record each machine and process id.
    ''' eliminar is called here with no arguments.
    ''' </summary>
    Private Sub RepararCatálogoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RepararCatálogoToolStripMenuItem.Click
        ' The parameters password is required before eliminar is called on DALConexionUsuarios.
        If FormaClaveParametros.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim dalc As New DALConexionUsuarios
            dalc.eliminar()
        End If
    End Sub

    ''' <summary>
    ''' Load enables and starts Timer2, so these labels update from then on.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object,
       ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Each tick refreshes the clock and the Caps Lock and Num Lock indicators. The Num label
        ' is blank when Num Lock is off.
        ToolStripStatusLabel2.Text = Now.ToLongTimeString
        ' IIf evaluates both branches and returns Object, which is converted to the label's String
        ' text. Both branches are constants here.
        ToolStripStatusLabel3.Text = IIf(My.Computer.Keyboard.CapsLock, "Mayuscula", "Minscula")
        ToolStripStatusLabel5.Text = IIf(My.Computer.Keyboard.NumLock, "Núm", "")
    End Sub

    ''' <summary>
    ''' Load makes this entry visible only when estaRegistrado returns False.
    ''' </summary>
    Private Sub BorraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BorraToolStripMenuItem.Click
        ' Nothing is deleted unless the user answers Yes.
        If MessageBox.Show("Desea eliminar datos de prueba", "Mensaje", MessageBoxButtons.YesNo) = DialogResult.Yes Then
            rutinasComunes.limpiarObjetosBD()
        End If
    End Sub

    ''' <summary>
    ''' Shown together with the delete entry in Load, only when the copy is unregistered, and it
    ''' opens FormaConfigurarConexion.
    ''' </summary>
    Private Sub CrearDatosDePruebaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CrearDatosDePruebaToolStripMenuItem.Click
        Dim forma As New FormaConfigurarConexion
        forma.ShowDialog()
    End Sub

    ''' <summary>
    ''' There is no Handles clause, so this runs only if attached elsewhere with AddHandler. The
    ''' database name and the backup folder are fixed here.
    ''' </summary>
    Private Sub LimpiarLogDeTransaccionesToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Dim dalp As New DALPARAMETROSBD
        Dim basedeDatos As String = "SYVEREX"
        ' A True result shows the success message; False shows the error message.
        Dim respaldar As Boolean = limpiarLogDeTransacciones(basedeDatos, "c:\misrespaldos")
        If respaldar = True Then
            MessageBox.Show("Limpieza de log ejecutada con éxito", "Mensaje", MessageBoxButtons.OK)
        Else
            MessageBox.Show("Ocurrió un error limpiando log de transacciones", "Error", MessageBoxButtons.OK)
        End If


    End Sub

    ''' <summary>
    ''' Nested holder for code, parent code and description strings. Inside FormaMenuPrincipal any
    ''' unqualified CDU means this class, which is why listaCDU uses it and imprimirCDU has to spell
    ''' out datos.CDU.
    ''' </summary>
    Public Class CDU
        Public Sub New()

        End Sub
        ''' <summary>
        ''' Stored as text. llenaListaCDU assigns 0 for Root and NUCO for loaded rows, and both are
        ''' kept as strings.
        ''' </summary>
        Public Property Codigo() As String
            Get
                Return _Codigo
            End Get
            Set(ByVal value As String)
                _Codigo = value
            End Set
        End Property
        Private _Codigo As String
        ''' <summary>
        ''' llenaListaCDU gives loaded entries "0", which equals Root's Codigo, and gives Root
        ''' itself "999999".
        ''' </summary>
        Public Property parentID() As String
            Get
                Return _parentID
            End Get
            Set(ByVal value As String)
                _parentID = value
            End Set
        End Property
        Private _parentID As String
        ''' <summary>
        ''' Holds MATE for loaded entries and "Root" for the root entry.
        ''' </summary>
        Public Property descripcion() As String
            Get
                Return _descripcion
            End Get
            Set(ByVal value As String)
                _descripcion = value
            End Set
        End Property
        Private _descripcion As String
    End Class

End Class
