' Builds overdue-return reminder letters for one member, every member, every course or one course,
' chosen by tipodeReporte, which the caller sets along with NUSO, NOMB and CURS. Button2 runs
' mostrarDatos, which reads the selected template row's id (column 0) and type (column 2) and
' passes them to an overload of reporteReclamacionSocios or reporteReclamacionCurso. Each overload
' fills a Crystal report with rows due up to the dtpHasta date and previews it in FormaReporte.
' Member reports can instead be exported to PDF and emailed when CheckBox1 is ticked, with the
' mail password cached in LclaveEmail.
Imports datos
Imports Servicios.dataAccessHandler
Imports System.Collections.Generic
Imports System.Data.SqlClient
Imports System.Data.Entity
Imports CrystalDecisions.CrystalReports.Engine
Imports Servicios
Public Class FormaCorrespondencia

    ''' <summary>
    ''' Member number, read only on the "unsocio" path, where it must be non-zero.
    ''' </summary>
    Public Property NUSO As Integer
    Public Property NOMB As String
    Public Property CURS As String
    Public Property tipodeReporte As String
    ''' <summary>
    ''' Id from column 0 of the template row chosen in mostrarDatos; it is passed on as the numo
    ''' argument of every report overload.
    ''' </summary>
    Dim numo As Integer
    ''' <summary>
    ''' Mail password for this form instance; once it is filled, later sends skip the lookup and the
    ''' prompt.
    ''' </summary>
    Dim LclaveEmail As String = String.Empty

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Column indexes 0 (hidden id) and 2 (type) set here are the same ones mostrarDatos reads.
    ''' Course reports have no email path, so the email checkbox is disabled for them.
    ''' </summary>
    Private Sub FormaCorrespondencia_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Lista As List(Of Vmodelos)
        Dim Modelos As New DALVMODELOS
        Lista = Modelos.listar.ToList
        Me.DataGridView1.DataSource = Lista
        Me.DataGridView1.Columns(0).Visible = False
        Me.DataGridView1.Columns(1).HeaderText = "Modelo"
        Me.DataGridView1.Columns(2).HeaderText = "Tipo"
        Me.DataGridView1.Columns(1).Width = 300
        Me.DataGridView1.Columns(2).Width = 80

        Me.GroupBox1.Text = "Enviar cartas a " & Me.NOMB
        Me.lblImpresora.Text = impresoraPorDefecto
        If Me.tipodeReporte = "todoscursos" Or Me.tipodeReporte = "uncurso" Then
            Me.CheckBox1.Enabled = False
        End If
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    ''' <summary>
    ''' With no current row, reading its cells throws and the Catch reports it. An "unsocio" form
    ''' whose NUSO is 0 does not match the first test and ends in the single-course branch.
    ''' </summary>
    Private Sub mostrarDatos()
        Try
            Dim row As DataGridViewRow = Me.DataGridView1.CurrentRow
            If Me.NUSO <> 0 And Me.tipodeReporte = "unsocio" Then
                numo = row.Cells(0).Value
                Dim Ltipo As String = row.Cells(2).Value
                reporteReclamacionSocios(Me.NUSO, Me.numo, Ltipo)
            Else
                If Me.tipodeReporte = "todossocios" Then
                    numo = row.Cells(0).Value
                    Dim Ltipo As String = row.Cells(2).Value
                    ' When ticked, the member loop sends one email per member with an address.
                    ' Otherwise a single report covering all members is previewed.
                    If Me.CheckBox1.Checked = True Then
                        enviarCorreo(Me.numo, Ltipo)
                    Else
                        reporteReclamacionSocios(Me.numo, Ltipo)
                    End If
                Else
                    If Me.tipodeReporte = "todoscursos" Then
                        numo = row.Cells(0).Value
                        Dim Ltipo As String = row.Cells(2).Value
                        reporteReclamacionCurso(Me.numo, Ltipo)
                    Else
                        numo = row.Cells(0).Value
                        numo = row.Cells(0).Value
                        Dim Ltipo As String = row.Cells(2).Value
                        reporteReclamacionCurso(Me.CURS, Me.numo, Ltipo)
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Error:" + ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Builds one report for all members. A type of "CARTA" picks CARTA.rpt and any other type
    ''' picks CIRCULAR.rpt. The cut-off date is passed as a culture-dependent short-date string.
    ''' </summary>
    Private Sub reporteReclamacionSocios(ByVal numo As Double, ByVal tipo As String)
        Dim reporte As New ReportDocument
        If tipo = "CARTA" Then
            reporte.FileName = directorioReportes & "CARTA.rpt"
        Else
            reporte.FileName = directorioReportes & "CIRCULAR.rpt"
        End If
        Dim dt As New DataTable
        Dim lista As New DALSOCIOS
        Dim det As List(Of spreclamacion_Result)
        det = lista.listar_reclamacion(numo, Me.dtpHasta.Value.ToShortDateString).ToList

        If det.Count <> 0 Then
            dt = ConvertToDataTable(Of spreclamacion_Result)(det)
            reporte.Load(reporte.FileName)
            reporte.SetDataSource(dt)
            ' Formula texts are wrapped in double quotes so Crystal reads them as string literals;
            ' """Titulo""" sets the formula to "Titulo", quotes included.
            reporte.DataDefinition.FormulaFields("xgfecha").Text = """" & Now.ToLongDateString & """"
            reporte.DataDefinition.FormulaFields("xcol1").Text = """No. Reg.""" 'col1
            reporte.DataDefinition.FormulaFields("xcol2").Text = """Titulo""" 'col2
            reporte.DataDefinition.FormulaFields("xcol3").Text = """Autor/Director/Artista/Compositor""" 'col3
            reporte.DataDefinition.FormulaFields("xcol4").Text = """Devolver""" 'col4

            reporte.DataDefinition.FormulaFields("xfirma").Text = """La biblioteca"""
        Else
            ' An empty result stops here with a message, so no empty report is shown.
            MessageBox.Show("No existen datos para generar reporte", "Mensaje", MessageBoxButtons.OK)
            Exit Sub
        End If


        Dim tsocio As New FormaReporte(reporte)
        tsocio.ShowDialog()
    End Sub
    ''' <summary>
    ''' Per-member overload, called directly for "unsocio" and once per member by the enviarCorreo
    ''' loop.
    ''' </summary>
    Private Sub reporteReclamacionSocios(ByVal nuso As Double, ByVal numo As Double, ByVal tipo As String)
        Dim reporte As New ReportDocument

        If tipo = "CARTA" Then
            reporte.FileName = directorioReportes & "CARTA.rpt"
        Else
            reporte.FileName = directorioReportes & "CIRCULAR.rpt"
        End If
        Dim dt As New DataTable
        Dim lista As New DALSOCIOS
        Dim det As List(Of spreclamacion_Result)
        det = lista.listar_reclamacion(nuso, numo, Me.dtpHasta.Value.ToShortDateString).ToList

        ' In the all-members loop a member with nothing overdue is passed over without a message.
        If det.Count <> 0 Then
            dt = ConvertToDataTable(Of spreclamacion_Result)(det)
            reporte.Load(reporte.FileName)
            reporte.SetDataSource(dt)

            reporte.DataDefinition.FormulaFields("xgfecha").Text = """" & Now.ToLongDateString & """"
            reporte.DataDefinition.FormulaFields("xcol1").Text = """No. Reg.""" 'col1
            reporte.DataDefinition.FormulaFields("xcol2").Text = """Titulo""" 'col2
            reporte.DataDefinition.FormulaFields("xcol3").Text = """Autor/Director/Artista/Compositor""" 'col3
            reporte.DataDefinition.FormulaFields("xcol4").Text = """Devolver""" 'col4

            reporte.DataDefinition.FormulaFields("xfirma").Text = """La biblioteca"""
        Else
            If Me.tipodeReporte = "unsocio" Then MessageBox.Show("No existen datos para generar reporte", "Mensaje", MessageBoxButtons.OK)
            Exit Sub
        End If


        ' On the email path only "unsocio" shows a success message; in the loop, enviarCorreo
        ' shows one message at the end.
        If Me.CheckBox1.Checked = True Then
            Dim enviado As Boolean = enviarCorreo(reporte, CInt(nuso))
            If Me.tipodeReporte = "unsocio" And enviado Then
                MessageBox.Show("Correo enviado con éxito", "Mensaje", MessageBoxButtons.OK)
                Exit Sub
            End If

        Else
            Dim tsocio As New FormaReporte(reporte)
            tsocio.ShowDialog()
        End If

    End Sub
    ''' <summary>
    ''' Sets the progress bar maximum to the member count and advances it once per member. The
    ''' closing message is shown after the loop whatever each send returned.
    ''' </summary>
    Private Sub enviarCorreo(ByVal numo As Double, ByVal tipo As String)
        Dim dt As New DataTable
        Dim listaSocios As New DALSOCIOS
        Dim Socios = listaSocios.listarConCorreo()
        Me.ProgressBar1.Maximum = Socios.Count
        Me.ProgressBar1.Visible = True
        Me.ProgressBar1.Value = 0
        For Each Socio In Socios
            reporteReclamacionSocios(Socio.NUSO, numo, tipo)
            Me.ProgressBar1.Value += 1
        Next
        MessageBox.Show("Correos enviados con éxito", "Mensaje", MessageBoxButtons.OK)
        Me.ProgressBar1.Visible = False
    End Sub
    ''' <summary>
    ''' Returns True only after enviarEmail is reached. It returns the default False when the member
    ''' is not found, the password prompt is cancelled, or an exception is caught. In the member
    ''' loop, a failure shows one error box per member.
    ''' </summary>
    Private Function enviarCorreo(ByVal rd As CrystalDecisions.CrystalReports.Engine.ReportDocument, ByVal nuso As Integer) As Boolean
        Try
            Dim UserEmail As String = email
            Dim eMensaje As String = "Adjunto documento recordatorio por " & vbCrLf & "retraso en devolución de Documento"
            Dim ePara As String
            Dim UserSubject As String = centro
            ' PDFs are written under the user's application data folder in a "correos" subfolder,
            ' which is created on first use.
            Dim appPath As String = Application.UserAppDataPath & "\correos"

            'Si no existe el directorio.. lo creamos

            If Not System.IO.Directory.Exists(appPath) Then
                System.IO.Directory.CreateDirectory(appPath)
            End If

            ' The name joins the member number with year, month and day without zero padding;
            ' member 42 in month 3 on day 5 gives "42-<year>35.pdf". An earlier file for the same
            ' day is deleted so the new export takes its place.
            ePara = appPath & "\" & nuso & "-" & Now.Date.Year & Now.Date.Month & Now.Date.Day & ".pdf"
            If IO.File.Exists(ePara) Then IO.File.Delete(ePara)
            rd.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, ePara)

            Dim lsocios As New DALSOCIOS
            Dim esocio As SOCIOS = lsocios.Socio(nuso)
            If Not esocio Is Nothing Then
                ' The password comes first from the cached field, then from
                ' rutinasComunes.claveEmail, then from the FormaClaveEmail dialog. Cancelling the
                ' dialog leaves the function without sending and without caching anything.
                If Len(LclaveEmail) = 0 Then
                    LclaveEmail = rutinasComunes.claveEmail
                    If Len(LclaveEmail) = 0 Then
                        If FormaClaveEmail.ShowDialog = Windows.Forms.DialogResult.OK Then
                            LclaveEmail = FormaClaveEmail.Clave
                        Else
                            Exit Function
                        End If
                    End If
                End If
                ' The exported PDF path and the member's EMAIL are passed with the configured SMTP
                ' server, port and the shared address email.
                enviarEmail(servidorSMTP, SMTPPort, email, LclaveEmail, UserEmail, esocio.EMAIL, eMensaje, UserSubject, ePara, True)
                Return True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        End Try
    End Function
    ''' <summary>
    ''' Course report for all courses. Both branches load CARTACUR.rpt, so tipo does not change the
    ''' template. The column captions differ from the member reports (title with author, member),
    ''' and the result is always previewed, never emailed.
    ''' </summary>
    Private Sub reporteReclamacionCurso(ByVal numo As Double, ByVal tipo As String)
        Dim reporte As New ReportDocument
        If tipo = "CARTA" Then
            reporte.FileName = directorioReportes & "CARTACUR.rpt"
        Else
            reporte.FileName = directorioReportes & "CARTACUR.rpt"
        End If
        Dim dt As New DataTable
        Dim lista As New DALCURSOS
        Dim det As List(Of spreclamacion_Result)
        det = lista.listar_reclamacion(numo, Me.dtpHasta.Value.ToShortDateString).ToList

        If det.Count <> 0 Then
            dt = ConvertToDataTable(Of spreclamacion_Result)(det)
            reporte.Load(reporte.FileName)
            reporte.SetDataSource(dt)
            reporte.DataDefinition.FormulaFields("xgfecha").Text = """" & Now.ToLongDateString & """"
            reporte.DataDefinition.FormulaFields("xcol1").Text = """No. Reg.""" 'col1
            reporte.DataDefinition.FormulaFields("xcol2").Text = """Titulo y Autor""" 'col2
            reporte.DataDefinition.FormulaFields("xcol3").Text = """Socio""" 'col3
            reporte.DataDefinition.FormulaFields("xcol4").Text = """Devolver""" 'col4
            reporte.DataDefinition.FormulaFields("xfirma").Text = """La biblioteca"""
        Else
            MessageBox.Show("No existen datos para generar reporte", "Mensaje", MessageBoxButtons.OK)
            Exit Sub
        End If

        Dim tsocio As New FormaReporte(reporte)
        tsocio.ShowDialog()
    End Sub
    ''' <summary>
    ''' Same as the all-courses overload, but the query is narrowed to the course code CURS.
    ''' </summary>
    Private Sub reporteReclamacionCurso(ByVal CURS As String, ByVal numo As Double, ByVal tipo As String)
        Dim reporte As New ReportDocument
        If tipo = "CARTA" Then
            reporte.FileName = directorioReportes & "CARTACUR.rpt"
        Else
            reporte.FileName = directorioReportes & "CARTACUR.rpt"
        End If
        Dim dt As New DataTable
        Dim lista As New DALCURSOS
        Dim det As List(Of spreclamacion_Result)
        det = lista.listar_reclamacion(CURS, numo, Me.dtpHasta.Value.ToShortDateString).ToList

        If det.Count <> 0 Then
            dt = ConvertToDataTable(Of spreclamacion_Result)(det)
            reporte.Load(reporte.FileName)
            reporte.SetDataSource(dt)
            reporte.DataDefinition.FormulaFields("xgfecha").Text = """" & Now.ToLongDateString & """"
            reporte.DataDefinition.FormulaFields("xcol1").Text = """No. Reg.""" 'col1
            reporte.DataDefinition.FormulaFields("xcol2").Text = """Titulo y Autor""" 'col2
            reporte.DataDefinition.FormulaFields("xcol3").Text = """Socio""" 'col3
            reporte.DataDefinition.FormulaFields("xcol4").Text = """Devolver""" 'col4
            reporte.DataDefinition.FormulaFields("xfirma").Text = """La biblioteca"""
        Else
            MessageBox.Show("No existen datos para generar reporte", "Mensaje", MessageBoxButtons.OK)
            Exit Sub
        End If

        Dim tsocio As New FormaReporte(reporte)
        tsocio.ShowDialog()
    End Sub

    ''' <summary>
    ''' Lets the user pick the default printer, then refreshes the label with the new choice.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        seleccionarImpresoraporDefecto()
        Me.lblImpresora.Text = impresoraPorDefecto
    End Sub

    Private Sub DataGridView1_MouseClick(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseClick

    End Sub

    ''' <summary>
    ''' Single entry point for generating the selected letter.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        mostrarDatos()
    End Sub
End Class
