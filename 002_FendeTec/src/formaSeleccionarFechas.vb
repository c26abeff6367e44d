' Lets the user pick a date range, a year or a month, then builds a Crystal Reports document of
' loan figures and shows it in a modal FormaReporte window. The caller sets reporteSolicitado
' before the form loads. Load reads it to choose which group boxes and buttons appear, and
' btnAceptar_Click dispatches on the same key to one report builder. Every builder runs the same
' steps: query DALVlIBROS, stop with a message when no rows come back, convert the rows to a
' DataTable, load the .rpt file, bind the table, fill the caption formula fields, then show the
' dialog. The monthly report also reads mes, which the list view selection keeps current.
Imports Servicios.dataAccessHandler
Imports CrystalDecisions.CrystalReports.Engine
Imports datos
Public Class FormaSeleccionarFechas
    ''' <summary>
    ''' Key that picks both the control layout in Load and the report built on Aceptar. It must be
    ''' set before the form loads, because Load reads it only once. It must equal one of the
    ''' literals below exactly, spelling included; any other value leaves Aceptar doing nothing.
    ''' </summary>
    Public Property reporteSolicitado As String
    ''' <summary>
    ''' Month number passed to listar_Mes. It starts at 1, so a monthly report run before any list
    ''' item is picked covers the first month. Only ListView1's selection handler changes it.
    ''' </summary>
    Private Property mes As Integer = 1
    ''' <summary>
    ''' The If blocks are independent, but the literals all differ, so at most one builder runs per
    ''' click. The key is passed on as an argument, and the ranking builders forward it to listar so
    ''' the data layer knows which ranking to return. reporteEstadisticaAnualSocios is not reached
    ''' from here; only btnSocios calls it.
    ''' </summary>
    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        'Clic en el btn aceptar
        If reporteSolicitado = "librosmaspretados" Then
            'Libros mas prestados.
            reporteLibrosMasPrestados(reporteSolicitado)
        End If
        If reporteSolicitado = "sociosmasprestados" Then
            'Socios con mas prestamos.
            reportesociosMasPrestados(reporteSolicitado)
        End If
        If reporteSolicitado = "clasemaspretados" Then
            'Clase con mas prestamos.
            reporteclaseMasPrestados(reporteSolicitado)
        End If

        ' The annual and monthly reports ignore the date pickers and read nudAño (plus mes for the
        ' monthly one).
        If reporteSolicitado = "estadisticaanual" Then
            'Reporte de prestamos
            reporteEstadisticaAnual(reporteSolicitado)
        End If
        If reporteSolicitado = "estadisticamensual" Then
            'Reporte de prestamos
            reporteEstadisticaMensual(reporteSolicitado)
        End If

    End Sub
    ''' <summary>
    ''' Ranks books over the dtpDesde–dtpHasta range. Nothing goes as listar's fourth argument. The
    ''' request key decides which rows come back; this method only supplies captions for them.
    ''' </summary>
    Private Sub reporteLibrosMasPrestados(reportesolicitado As String)
        'Crear un reporte de los libros mas prestados
        Dim reporteseleccionado As New ReportDocument()
        Dim listaDatosReporte As List(Of splistaprestamos_Result)
        Dim DT As DataTable
        Dim director As New DALVlIBROS
        ' Plain concatenation, so directorioReportes must already end with a path separator, or
        ' the file name is glued onto the folder name.
        Dim srcReporte As String = rutinasComunes.directorioReportes & "LMLEIDOS.rpt"
        reporteseleccionado.FileName = srcReporte
        DT = New DataTable

        ' ToList materializes the query here so Count can be checked before any report work
        ' starts.
        listaDatosReporte = director.listar(dtpDesde.Value, dtpHasta.Value, reportesolicitado, Nothing).ToList()
        ' With no rows the method shows a message and exits early, so no .rpt file is loaded and
        ' no dialog opens.
        If listaDatosReporte.Count <> 0 Then
            DT = rutinasComunes.ConvertToDataTable(listaDatosReporte)
            ' Load must come before SetDataSource and the FormulaFields lookups, because the
            ' formula field collection comes from the loaded report definition. Each looked-up
            ' name must exist in that .rpt file.
            reporteseleccionado.Load(reporteseleccionado.FileName)
            reporteseleccionado.SetDataSource(DT)
            ' A formula field's text is a Crystal formula, so each caption is wrapped in quote
            ' marks to make a string literal. For example, """No. Reg""" becomes the formula "No.
            ' Reg".
            reporteseleccionado.DataDefinition.FormulaFields("xcol1").Text = """No. Reg"""
            reporteseleccionado.DataDefinition.FormulaFields("xcol2").Text = """Título"""

            reporteseleccionado.DataDefinition.FormulaFields("xcol3").Text = """No."""
            reporteseleccionado.DataDefinition.FormulaFields("xcol4").Text = """Porcentaje."""

            reporteseleccionado.DataDefinition.FormulaFields("xcol5").Text = """Total"""
            ' centro is placed unchanged between quote marks, so it must not contain a double
            ' quote, or the formula text stops being one string literal.
            reporteseleccionado.DataDefinition.FormulaFields("centro").Text = """" & rutinasComunes.centro & """"
            ' ToShortDateString follows the current culture, so the header's date format depends
            ' on the machine's regional settings.
            reporteseleccionado.DataDefinition.FormulaFields("cabecera").Text = """Mas leidos entre el: " & dtpDesde.Value.ToShortDateString & " y el " & dtpHasta.Value.ToShortDateString & """"
        Else
            MessageBox.Show("No existen datos para generar reporte", "Mensaje", MessageBoxButtons.OK)
            Exit Sub
        End If
        ' ShowDialog blocks until the report window closes; the ReportDocument is handed over to
        ' FormaReporte.
        Dim reporte As FormaReporte = New FormaReporte(reporteseleccionado)
        reporte.ShowDialog()
    End Sub
    ''' <summary>
    ''' Uses the same LMLEIDOS.rpt layout as the book ranking; only the captions and header change.
    ''' Here xcol4 is labelled Total and xcol5 Porcentaje, the reverse of the book report, so the
    ''' labels must match the column order this request returns.
    ''' </summary>
    Private Sub reportesociosMasPrestados(reportesolicitado As String)
        'Crear un reporte de los socios con mas prestamos
        Dim reporteseleccionado As New ReportDocument()
        Dim listaDatosReporte As List(Of splistaprestamos_Result)
        Dim DT As DataTable
        Dim director As New DALVlIBROS
        Dim srcReporte As String = rutinasComunes.directorioReportes & "LMLEIDOS.rpt"
        reporteseleccionado.FileName = srcReporte
        DT = New DataTable
        listaDatosReporte = director.listar(dtpDesde.Value, dtpHasta.Value, reportesolicitado, Nothing).ToList()
        If listaDatosReporte.Count <> 0 Then
            DT = rutinasComunes.ConvertToDataTable(listaDatosReporte)
            reporteseleccionado.Load(reporteseleccionado.FileName)
            reporteseleccionado.SetDataSource(DT)
            reporteseleccionado.DataDefinition.FormulaFields("xcol1").Text = """No. Socio"""
            reporteseleccionado.DataDefinition.FormulaFields("xcol2").Text = """Apellidos, Nombre"""

            reporteseleccionado.DataDefinition.FormulaFields("xcol3").Text = """No."""
            reporteseleccionado.DataDefinition.FormulaFields("xcol4").Text = """Total"""

            reporteseleccionado.DataDefinition.FormulaFields("xcol5").Text = """Porcentaje"""
            reporteseleccionado.DataDefinition.FormulaFields("centro").Text = """" & rutinasComunes.centro & """"
            reporteseleccionado.DataDefinition.FormulaFields("cabecera").Text = """Socios con mas prestamos entre el: " & dtpDesde.Value.ToShortDateString & " y el " & dtpHasta.Value.ToShortDateString & """"
        Else
            MessageBox.Show("No existen datos para generar reporte", "Mensaje", MessageBoxButtons.OK)
            Exit Sub
        End If
        Dim reporte As FormaReporte = New FormaReporte(reporteseleccionado)
        reporte.ShowDialog()
    End Sub
    ''' <summary>
    ''' Uses a different layout, CMLEE.rpt, which needs only four caption columns (xcol1 to xcol4),
    ''' since a class row has no separate number-and-title pair.
    ''' </summary>
    Private Sub reporteclaseMasPrestados(reportesolicitado As String)
        'Crear un reporte de las clases con mas prestamos
        Dim reporteseleccionado As New ReportDocument()
        Dim listaDatosReporte As List(Of splistaprestamos_Result)
        Dim DT As DataTable
        Dim director As New DALVlIBROS
        Dim srcReporte As String = rutinasComunes.directorioReportes & "CMLEE.rpt"
        reporteseleccionado.FileName = srcReporte
        DT = New DataTable

        listaDatosReporte = director.listar(dtpDesde.Value, dtpHasta.Value, reportesolicitado, Nothing).ToList()
        If listaDatosReporte.Count <> 0 Then
            DT = rutinasComunes.ConvertToDataTable(listaDatosReporte)
            reporteseleccionado.Load(reporteseleccionado.FileName)
            reporteseleccionado.SetDataSource(DT)
            reporteseleccionado.DataDefinition.FormulaFields("xcol1").Text = """Curso"""

            reporteseleccionado.DataDefinition.FormulaFields("xcol2").Text = """No."""
            reporteseleccionado.DataDefinition.FormulaFields("xcol3").Text = """Porcentaje"""

            reporteseleccionado.DataDefinition.FormulaFields("xcol4").Text = """Total"""
            reporteseleccionado.DataDefinition.FormulaFields("centro").Text = """" & rutinasComunes.centro & """"
            reporteseleccionado.DataDefinition.FormulaFields("cabecera").Text = """Clase con mas prestamos entre el: " & dtpDesde.Value.ToShortDateString & " y el " & dtpHasta.Value.ToShortDateString & """"
        Else
            MessageBox.Show("No existen datos para generar reporte", "Mensaje", MessageBoxButtons.OK)
            Exit Sub
        End If
        Dim reporte As FormaReporte = New FormaReporte(reporteseleccionado)
        reporte.ShowDialog()
    End Sub
    ''' <summary>
    ''' Builds yearly loan statistics from nudAño alone. The reportesolicitado argument is not used
    ''' in the query. Unlike the ranking reports, cabecera holds the centre name here, and the title
    ''' goes in fechaestadstica.
    ''' </summary>
    Private Sub reporteEstadisticaAnual(reportesolicitado As String)
        'Crear un reporte de las estadisticas del año indicado.
        Dim reporteseleccionado As New ReportDocument()
        Dim listaDatosReporte As List(Of spestadisticaanual_Result)
        Dim DT As DataTable
        Dim director As New DALVlIBROS
        Dim srcReporte As String = rutinasComunes.directorioReportes & "E_ANUAL2.rpt"
        reporteseleccionado.FileName = srcReporte
        DT = New DataTable
        ' nudAño.Value is a Decimal, converted as it is passed to listar_Año.
        listaDatosReporte = director.listar_Año(nudAño.Value).ToList()
        If listaDatosReporte.Count <> 0 Then
            DT = rutinasComunes.ConvertToDataTable(listaDatosReporte)
            reporteseleccionado.Load(reporteseleccionado.FileName)
            reporteseleccionado.SetDataSource(DT)
            reporteseleccionado.DataDefinition.FormulaFields("fechaestadstica").Text = """Estadistica del año: " & nudAño.Value.ToString & """"
            'Titulo del reporte.
            reporteseleccionado.DataDefinition.FormulaFields("u14").Text = """Prestamos"""
            'Fila del titulo
            reporteseleccionado.DataDefinition.FormulaFields("u1").Text = """Documentos"""
            ' u1 to u13 label the column headings, and u14 (set above) labels the title row. u3 is
            ' the row-label column, which holds months in this report.
            reporteseleccionado.DataDefinition.FormulaFields("u2").Text = """Materias"""
            reporteseleccionado.DataDefinition.FormulaFields("u3").Text = """Mes"""
            reporteseleccionado.DataDefinition.FormulaFields("u4").Text = """Libros"""
            reporteseleccionado.DataDefinition.FormulaFields("u5").Text = """Cine"""
            reporteseleccionado.DataDefinition.FormulaFields("u6").Text = """Musica"""
            reporteseleccionado.DataDefinition.FormulaFields("u7").Text = """Fotografia"""
            reporteseleccionado.DataDefinition.FormulaFields("u8").Text = """Multimedia"""
            reporteseleccionado.DataDefinition.FormulaFields("u9").Text = """Ciencias"""
            reporteseleccionado.DataDefinition.FormulaFields("u10").Text = """Humanidad"""
            reporteseleccionado.DataDefinition.FormulaFields("u11").Text = """Literatura"""
            reporteseleccionado.DataDefinition.FormulaFields("u12").Text = """Otros"""
            reporteseleccionado.DataDefinition.FormulaFields("u13").Text = """Total"""
            reporteseleccionado.DataDefinition.FormulaFields("cabecera").Text = """" & rutinasComunes.centro & """"
        Else
            MessageBox.Show("No existen datos para generar reporte", "Mensaje", MessageBoxButtons.OK)
            Exit Sub
        End If
        Dim reporte As FormaReporte = New FormaReporte(reporteseleccionado)
        reporte.ShowDialog()
    End Sub
    ''' <summary>
    ''' Same captions as the annual report, except the row-label column is u25 "Dia" instead of u3
    ''' "Mes". The data comes from listar_Mes with mes and the year.
    ''' </summary>
    Private Sub reporteEstadisticaMensual(reportesolicitado As String)
        'Crear un reporte de las estadisticas del mes y año indicados.
        Dim reporteseleccionado As New ReportDocument()
        Dim listaDatosReporte As List(Of spestadisticamensual_Result)
        Dim DT As DataTable
        Dim director As New DALVlIBROS
        Dim srcReporte As String = rutinasComunes.directorioReportes & "E_MENLI.rpt"
        reporteseleccionado.FileName = srcReporte
        DT = New DataTable
        ' If nothing was picked in ListView1, mes is still 1.
        listaDatosReporte = director.listar_Mes(mes, nudAño.Value).ToList()
        If listaDatosReporte.Count <> 0 Then
            DT = rutinasComunes.ConvertToDataTable(listaDatosReporte)
            reporteseleccionado.Load(reporteseleccionado.FileName)
            reporteseleccionado.SetDataSource(DT)
            ' Only the year appears in this title; the chosen month is not shown.
            reporteseleccionado.DataDefinition.FormulaFields("fechaestadstica").Text = """Estadistica del año: " & nudAño.Value.ToString & """"
            'Titulo del reporte.
            reporteseleccionado.DataDefinition.FormulaFields("u14").Text = """Prestamos"""
            'Fila del titulo
            reporteseleccionado.DataDefinition.FormulaFields("u1").Text = """Documentos"""
            reporteseleccionado.DataDefinition.FormulaFields("u2").Text = """Materias"""
            reporteseleccionado.DataDefinition.FormulaFields("u25").Text = """Dia"""

            reporteseleccionado.DataDefinition.FormulaFields("u4").Text = """Libros"""
            reporteseleccionado.DataDefinition.FormulaFields("u5").Text = """Cine"""
            reporteseleccionado.DataDefinition.FormulaFields("u6").Text = """Musica"""
            reporteseleccionado.DataDefinition.FormulaFields("u7").Text = """Fotografia"""
            reporteseleccionado.DataDefinition.FormulaFields("u8").Text = """Multimedia"""
            reporteseleccionado.DataDefinition.FormulaFields("u9").Text = """Ciencias"""
            reporteseleccionado.DataDefinition.FormulaFields("u10").Text = """Humanidad"""
            reporteseleccionado.DataDefinition.FormulaFields("u11").Text = """Literatura"""
            reporteseleccionado.DataDefinition.FormulaFields("u12").Text = """Otros"""
            reporteseleccionado.DataDefinition.FormulaFields("u13").Text = """Total"""
            reporteseleccionado.DataDefinition.FormulaFields("cabecera").Text = """" & rutinasComunes.centro & """"

        Else
            MessageBox.Show("No existen datos para generar reporte", "Mensaje", MessageBoxButtons.OK)
            Exit Sub
        End If
        Dim reporte As FormaReporte = New FormaReporte(reporteseleccionado)
        reporte.ShowDialog()
    End Sub
    ''' <summary>
    ''' Yearly member statistics, reached only through btnSocios. It fetches the same
    ''' spestadisticaanual_Result rows as the document report but binds them to the E_MENSO.rpt
    ''' layout.
    ''' </summary>
    Private Sub reporteEstadisticaAnualSocios(reportesolicitado As String)
        'Crear un reporte de las estadisticas de socios del año indicado.
        Dim reporteseleccionado As New ReportDocument()
        Dim listaDatosReporte As List(Of spestadisticaanual_Result)
        Dim DT As DataTable
        Dim director As New DALVlIBROS
        Dim srcReporte As String = rutinasComunes.directorioReportes & "E_MENSO.rpt"
        reporteseleccionado.FileName = srcReporte
        DT = New DataTable
        listaDatosReporte = director.listar_Año(nudAño.Value).ToList()
        If listaDatosReporte.Count <> 0 Then
            DT = rutinasComunes.ConvertToDataTable(listaDatosReporte)
            reporteseleccionado.Load(reporteseleccionado.FileName)
            reporteseleccionado.SetDataSource(DT)
            reporteseleccionado.DataDefinition.FormulaFields("fechaestadstica").Text = """Estadistica del año: " & nudAño.Value.ToString & """"
            'Titulo del reporte.
            reporteseleccionado.DataDefinition.FormulaFields("u14").Text = """Prestamos"""
            ' u21 labels the member section next to u14. u15 to u20 and u25 are the member column
            ' headings, and u13 is reused for Total.
            reporteseleccionado.DataDefinition.FormulaFields("u21").Text = """Socios"""
            'Fila del titulo

            reporteseleccionado.DataDefinition.FormulaFields("u15").Text = """Adultos"""
            reporteseleccionado.DataDefinition.FormulaFields("u16").Text = """Infantil"""

            reporteseleccionado.DataDefinition.FormulaFields("u25").Text = """Mes"""

            reporteseleccionado.DataDefinition.FormulaFields("u17").Text = """Hombre"""
            reporteseleccionado.DataDefinition.FormulaFields("u18").Text = """Mujer"""
            reporteseleccionado.DataDefinition.FormulaFields("u19").Text = """Niño"""
            reporteseleccionado.DataDefinition.FormulaFields("u20").Text = """Niña"""

            reporteseleccionado.DataDefinition.FormulaFields("u13").Text = """Total"""
            reporteseleccionado.DataDefinition.FormulaFields("cabecera").Text = """" & rutinasComunes.centro & """"

        Else
            MessageBox.Show("No existen datos para generar reporte", "Mensaje", MessageBoxButtons.OK)
            Exit Sub
        End If
        Dim reporte As FormaReporte = New FormaReporte(reporteseleccionado)
        reporte.ShowDialog()
    End Sub
    ''' <summary>
    ''' First resets every control to the default date-range layout, then overrides it for the two
    ''' statistics keys. Every other key keeps the defaults.
    ''' </summary>
    Private Sub FormaSeleccionarFechas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' NumericUpDown throws if the current year falls outside its Minimum–Maximum range.
        nudAño.Value = Now.Year
        nudAño.Refresh()
        btnSocios.Visible = False
        GroupBox2.Visible = False
        GroupBox3.Visible = False
        btnAceptar.Text = "Aceptar"
        btnAceptar.ImageIndex = 2
        If reporteSolicitado = "estadisticaanual" Then
            btnSocios.Visible = True
            GroupBox1.Visible = False
            GroupBox2.Visible = True
            ' GroupBox2 takes over GroupBox1's slot, so the year selector appears where the date
            ' range would be.
            GroupBox2.Location = GroupBox1.Location
            ' For the annual statistics, Aceptar builds the document report and btnSocios builds
            ' the member report.
            btnAceptar.Text = "Documentos"
            btnAceptar.ImageIndex = 7
        End If
        ' Here GroupBox2 keeps its own location and GroupBox3 is shown as well.
        If reporteSolicitado = "estadisticamensual" Then
            GroupBox1.Visible = False
            GroupBox2.Visible = True
            GroupBox3.Visible = True

        End If

        ' The default start date is one year before today at midnight. dtpHasta is not set here
        ' and keeps its own default.
        dtpDesde.Value = DateAdd(DateInterval.Year, -1, Now.Date)
    End Sub
    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' btnSocios is only visible for the annual key; the same check is repeated here before the
    ''' builder runs.
    ''' </summary>
    Private Sub btnSocios_Click(sender As Object, e As EventArgs) Handles btnSocios.Click
        If reporteSolicitado = "estadisticaanual" Then
            'Reporte de prestamos
            reporteEstadisticaAnualSocios(reporteSolicitado)
        End If

    End Sub

    ''' <summary>
    ''' Fires when the selection is cleared as well; in that case Count is 0 and mes keeps its
    ''' previous value.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged
        If ListView1.SelectedItems.Count > 0 Then
            Dim lItem As ListViewItem = ListView1.SelectedItems.Item(0)
            ' The second column holds the month number. For example, an item whose SubItems(1)
            ' text is "3" sets mes to 3, and the monthly report then calls listar_Mes(3, year).
            ' CInt throws if that text is not numeric.
            mes = CInt(lItem.SubItems(1).Text)
        End If

    End Sub
End Class
