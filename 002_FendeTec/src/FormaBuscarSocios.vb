' Lets the user look up members by number or by name, lists the matches in a grid, and acts on the
' chosen member according to tipodePantalla. cargarDatos picks the kind of search by whether the
' filter text converts to a Double. seleccionarSocio reads NUSO and NOMB from the current row and
' then either closes, opens another form, or builds a Crystal report. Both report methods follow
' the same path: fetch rows, stop with a message when there are none, load the .rpt, bind a
' DataTable and set the header formula fields.
Imports datos
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Public Class FormaBuscarSocios

    ''' <summary>
    ''' Records whether the last filter was read as a member number or as name text.
    ''' </summary>
    Public Enum tipoBusqueda
        NUSO
        NOMB
    End Enum

    ''' <summary>
    ''' Holds the number parsed from the filter and later the number of the chosen row; callers read
    ''' it together with NOMB after the form closes.
    ''' </summary>
    Public Property NUSO As Double
    Public Property NOMB As String
    ''' <summary>
    ''' Never set here; it is only handed on to FormaPrestamoSocio.
    ''' </summary>
    Public Property NULI As Double

    Private tipo As tipoBusqueda

    ''' <summary>
    ''' Decides what seleccionarSocio does with the chosen member; the default, consulta, only
    ''' returns the selection.
    ''' </summary>
    Public Property tipodePantalla As Integer = tipoPantalla.consulta
    ''' <summary>
    ''' The last search result, reused as FormaSocios' binding source in the fallback branch.
    ''' </summary>
    Private lsocios As IEnumerable(Of VSocios)


    Private Sub txtSocio_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSocio.KeyDown
        If e.KeyCode = Keys.Enter Then
            cargarDatos(txtSocio.Text)
        End If
    End Sub

    Private Sub cargarDatos(Filtro As String)

        Dim dal As Servicios.dataAccessHandler.DALVSOCIOS

        ' Clearing first means that if listing throws, the grid is left empty rather than showing
        ' the previous result.
        dgvSocios.DataSource = Nothing


        ' "125" converts and selects a number search, while "Pérez" makes CDbl throw and selects a
        ' name search; on a name search NUSO keeps its earlier value.
        Try
            NUSO = CDbl(Filtro)
            tipo = tipoBusqueda.NUSO
        Catch ex As Exception
            tipo = tipoBusqueda.NOMB
        End Try

        dal = New Servicios.dataAccessHandler.DALVSOCIOS


        If tipo = tipoBusqueda.NUSO Then
            lsocios = dal.listar(NUSO)
            If Not tienePrestamo(NUSO) Then
            End If
        Else
            ' Passes the raw filter text to the name overload of listar.
            lsocios = dal.listar(Filtro)
        End If

       
        dgvSocios.DataSource = lsocios


    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click

        cargarDatos(txtSocio.Text)
    End Sub

    Private Sub dgvSocios_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSocios.CellDoubleClick

        seleccionarSocio()

    End Sub

    Private Sub seleccionarSocio()
        Dim CURRENT As DataGridViewRow

        ' Any exception raised while dispatching is caught and ignored, so a failing report or
        ' form gives no message.
        Try


            Me.DialogResult = Windows.Forms.DialogResult.OK

            CURRENT = dgvSocios.CurrentRow

            ' With no current row, NUSO and NOMB keep the values from an earlier search or
            ' selection.
            If Not CURRENT Is Nothing Then

                ' Depends on the grid's column order: number first, then name.
                NUSO = CDbl(CURRENT.Cells(0).Value)
                NOMB = CStr(CURRENT.Cells(1).Value)

            End If
            ' In consulta mode the form closes with DialogResult OK so that the caller can read
            ' NUSO and NOMB.
            If tipodePantalla = tipoPantalla.consulta Then
                Close()
                Exit Sub
            End If


            If tipodePantalla = tipoPantalla.reporte Then 'historico de un socio
                reporteHistoricoSocios()

            ElseIf tipodePantalla = tipoPantalla.reclamacion Then
                ' The correspondence form opens only for members that the DAL reports as having a
                ' loan.
                If tienePrestamo(NUSO) Then
                    Dim forma As New FormaCorrespondencia
                    ' CInt rounds the Double to the nearest Integer, taking the even value at .5.
                    forma.NUSO = CInt(NUSO)
                    forma.NOMB = NOMB
                    forma.tipodeReporte = "unsocio"
                    forma.ShowDialog()
                Else
                    MessageBox.Show("Ese socio no tiene prestamo", "Mensaje", MessageBoxButtons.OK)
                End If
            ElseIf tipodePantalla = tipoPantalla.prestamo Then
                Dim forma As New FormaPrestamoSocio
                forma.NULI = NULI
                forma.NUSO = NUSO
                forma.ShowDialog()
            ElseIf tipodePantalla = tipoPantalla.librospendientes Then

                reportelibrosPendientes()
            Else

                ' Any tipodePantalla value not matched above ends up here.
                Dim forma As New FormaSocios()

                forma.Nuso = NUSO
                forma.bsSocios.DataSource = lsocios
                forma.ShowDialog()

            End If

        Catch ex As Exception

        End Try


    End Sub
    Private Function tienePrestamo(nuso As Double) As Boolean
        Dim dal As Servicios.dataAccessHandler.DALSOCIOS
        Dim result As Boolean

        dal = New Servicios.dataAccessHandler.DALSOCIOS

        result = dal.tieneprestamo(nuso)
        If result = True Then
            Return True
        End If

        Return False

    End Function

    Private Sub reporteHistoricoSocios()

        Dim cr As New ReportDocument

        cr.FileName = rutinasComunes.directorioReportes & "hissocio.rpt"

        Dim lsocios As List(Of sphistoricoprestamos1_Result)
        Dim dt As New DataTable

        Dim dtHistorial As New DataTable
        Dim dtPendiente As New DataTable
        Dim ds As New DataSet

        Dim dal As Servicios.dataAccessHandler.DALSOCIOS
        Dim forma As FormaReporte

        dal = New Servicios.dataAccessHandler.DALSOCIOS

        ' The history query takes an Integer, so NUSO is converted with CInt.
        lsocios = dal.listar_historico(CInt(NUSO)).ToList

        Dim conteo As Integer = lsocios.Count


        If conteo <> 0 Then

            dt = rutinasComunes.ConvertToDataTable(lsocios)


            cr.Load(cr.FileName)

            cr.SetDataSource(dt)

            ' Formula text must be a Crystal string literal; """No. Reg.""" yields the text "No.
            ' Reg." including its quotes.
            cr.DataDefinition.
                FormulaFields("xcol3").Text = """No. Reg."""
            cr.DataDefinition.
           FormulaFields("xcol6").Text = """Historico de un Socio"""
            cr.DataDefinition.
          FormulaFields("xcol5").Text = """Titulo"""
            cr.DataDefinition.
          FormulaFields("xcol2").Text = """Autor/Director/Artista/Compositor"""

            cr.DataDefinition.
          FormulaFields("xcol4").Text = """Prestado"""

            ' The centre name is wrapped in literal quotes in the same way.
            cr.DataDefinition.
               FormulaFields("centro").Text = """" & rutinasComunes.centro & """"

        Else
            MessageBox.Show("No existen datos para generar reporte", "Mensaje", MessageBoxButtons.OK)
            Exit Sub
        End If

        forma = New FormaReporte(cr)
        forma.ShowDialog()


    End Sub


    ''' <summary>
    ''' Uses the same flow as reporteHistoricoSocios, but lists the member's open loans and passes
    ''' NUSO as a Double.
    ''' </summary>
    Private Sub reportelibrosPendientes()

        Dim cr As New ReportDocument

        cr.FileName = rutinasComunes.directorioReportes & "LSOCIO.rpt"

        Dim lsocios As List(Of vprestamosalumnos)

        Dim dt As New DataTable

        Dim dal As Servicios.dataAccessHandler.DALVPRESTAMOSALUMNOS

        Dim forma As FormaReporte

        dal = New Servicios.dataAccessHandler.DALVPRESTAMOSALUMNOS

        lsocios = dal.listar(NUSO).ToList

        Dim conteo As Integer = lsocios.Count


        If conteo <> 0 Then

            dt = rutinasComunes.ConvertToDataTable(lsocios)


            cr.Load(cr.FileName)

            cr.SetDataSource(dt)


            ' This report numbers its caption fields differently from hissocio.rpt, so the xcol
            ' indexes do not match between the two.
            cr.DataDefinition.
          FormulaFields("xcol1").Text = """No. Reg."""
            cr.DataDefinition.
          FormulaFields("xcol2").Text = """Titulo"""
            cr.DataDefinition.
          FormulaFields("xcol3").Text = """Autor/Director/Artista/Compositor"""

            cr.DataDefinition.
          FormulaFields("xcol4").Text = """Devolver"""

            cr.DataDefinition.
               FormulaFields("centro").Text = """" & rutinasComunes.centro & """"

        Else
            MessageBox.Show("No existen datos para generar reporte", "Mensaje", MessageBoxButtons.OK)
            Exit Sub
        End If

        forma = New FormaReporte(cr)
        forma.ShowDialog()


    End Sub

    ' Not wired to the grid: a double click on a cell's text raises CellDoubleClick as well, and that
    ' handler already does this.
    Private Sub dgvSocios_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs)

        seleccionarSocio()
    End Sub

    Private Sub dgvSocios_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSocios.CellContentClick

    End Sub

    Private Sub txtSocio_TextChanged(sender As Object, e As EventArgs) Handles txtSocio.TextChanged

    End Sub
End Class
