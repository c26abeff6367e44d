Imports CrystalDecisions.CrystalReports.Engine
Imports Servicios.dataAccessHandler
Imports datos

Public Class FormaPrestamosPorFecha
    ' "D" filtra por la fecha de devolucion (FEDE); cualquier otro valor, por la de prestamo (FEPE).
    Dim tipoFiltro As String = "P"
    ''' <summary>
    ''' This is the column name passed to listar as the sort order; the RadioButton handlers below
    ''' replace it on each click.
    ''' </summary>
    Dim ordenamiento As String = "NOMB"

    Private Sub FormaPrestamosPorFecha_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The range starts one month before today at midnight. DateAdd clamps to the end of a
        ' shorter month, so 31 March gives 28 or 29 February. dtpHasta is not set here.
        dtpDesde.Value = DateAdd(DateInterval.Month, -1, Now.Date)
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        Dim lista As List(Of vprestamosalumnos)
        Dim reporte As New ReportDocument
        ' The directory is joined directly to the file name, so directorioReportes must end with a
        ' path separator.
        reporte.FileName = rutinasComunes.directorioReportes & "Preaula.rpt"
        Dim dtp As New DataTable
        Dim dalv As New DALVPRESTAMOSALUMNOS
        lista = dalv.listar(dtpDesde.Value, dtpHasta.Value, tipoFiltro, ordenamiento).ToList()

        ' When there are no rows, the method returns before the report is loaded and no viewer is
        ' opened.
        If lista.Count <> 0 Then
            dtp = ConvertToDataTable(lista)
            ' The report file has to be loaded before SetDataSource and before the formula fields
            ' are edited, because both work on the loaded definition.
            reporte.Load(reporte.FileName)
            reporte.SetDataSource(dtp)
            ' Formula text uses the report's formula syntax, so each header is wrapped in double
            ' quotes to make it a string literal: """Curso""" in the code becomes "Curso" in the
            ' formula.
            reporte.DataDefinition.FormulaFields("xcol2").Text = """Curso"""
            reporte.DataDefinition.FormulaFields("xcol7").Text = """No. Socio"""
            reporte.DataDefinition.FormulaFields("xcol3").Text = """Socio"""
            reporte.DataDefinition.FormulaFields("xcol1").Text = """No. Reg"""
            reporte.DataDefinition.FormulaFields("xcol5").Text = """Titulo"""
            reporte.DataDefinition.FormulaFields("xcol4").Text = """Devolver"""
            ' The title is built from both pickers' dates in the current short date format and
            ' sits inside one pair of quotes.
            reporte.DataDefinition.FormulaFields("xcol6").Text = """Prestamos del " & dtpDesde.Value.ToShortDateString & " al " & dtpHasta.Value.ToShortDateString & """"
            reporte.DataDefinition.FormulaFields("centro").Text = """" & centro & """"
        Else
            MessageBox.Show("No existen datos para generar reporte", "Mensaje", MessageBoxButtons.OK)
            Exit Sub
        End If

        ' FormaReporte disposes the report when its window closes, so a new ReportDocument is
        ' built on every click.
        Dim forma As New FormaReporte(reporte)
        forma.ShowDialog()
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    Private Sub rbPrestamo_Click(sender As Object, e As EventArgs) Handles rbPrestamo.Click
        ' These handlers only record the choice; it takes effect the next time Aceptar builds the
        ' report.
        tipoFiltro = "P"
    End Sub

    Private Sub rbDevolucion_Click(sender As Object, e As EventArgs) Handles rbDevolucion.Click
        tipoFiltro = "D"
    End Sub

    Private Sub RadioButton1_Click(sender As Object, e As EventArgs) Handles RadioButton1.Click
        ordenamiento = "NOMB"
    End Sub

    Private Sub RadioButton2_Click(sender As Object, e As EventArgs) Handles RadioButton2.Click
        ordenamiento = "CURS"
    End Sub

    Private Sub RadioButton3_Click(sender As Object, e As EventArgs) Handles RadioButton3.Click
        ordenamiento = "NUSO"
    End Sub

    Private Sub RadioButton4_Click(sender As Object, e As EventArgs) Handles RadioButton4.Click
        ordenamiento = "FEDE"
    End Sub

    Private Sub RadioButton5_Click(sender As Object, e As EventArgs) Handles RadioButton5.Click
        ordenamiento = "TITU"
    End Sub

    Private Sub RadioButton6_Click(sender As Object, e As EventArgs) Handles RadioButton6.Click
        ordenamiento = "NULI"
    End Sub
End Class
